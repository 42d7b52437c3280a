// Stand-in for DevExpress DevExpress.XtraBars: the bar manager, its bars (MenuStrip/ToolStrip), dock controls, popup menus (ContextMenuStrip) and popup containers.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraBars
{
    public enum BarDockStyle { None, Left, Top, Right, Bottom, Standalone }
    [Flags] public enum BarCanDockStyle { Floating = 1, Left = 2, Top = 4, Right = 8, Bottom = 16, Standalone = 32, All = 63 }

    public partial class BarManager : Component, ISupportInitialize, IBarItemOwner
    {
        int updating;
        bool initializing;
        Control form;
        Bar statusBar;

        public BarManager() { Items.Owner = this; Bars.Manager = this; }
        public BarManager(IContainer container) : this() { container?.Add(this); }

        public event ItemClickEventHandler ItemClick;

        public string Name { get; set; }
        public BarItems Items { get; } = new BarItems();
        public Bars Bars { get; } = new Bars();
        public BarDockControls DockControls { get; } = new BarDockControls();
        public BarManagerCategoryCollection Categories { get; } = new BarManagerCategoryCollection();
        public int MaxItemId { get; set; }
        public object Images { get; set; }
        public object LargeImages { get; set; }
        /// <summary>
        /// AllowCustomization and AllowQuickCustomization are only stored; this stub offers no
        /// customization menu or window, unlike DevExpress.
        /// </summary>
        public bool AllowCustomization { get; set; } = true;
        public bool AllowQuickCustomization { get; set; } = true;
        public Utils.ToolTipController ToolTipController { get; set; }
        public Bar StatusBar { get => statusBar; set { statusBar = value; Refresh(); } }

        /// <summary>The control the bars are laid out on (a form, a panel or a tab page).</summary>
        public Control Form
        {
            get => form;
            set
            {
                form = value;
                Refresh();
            }
        }


        void IBarItemOwner.RaiseItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);
        bool IBarItemOwner.Initializing => initializing;

        public void BeginInit() => initializing = true;
        public void EndInit() { initializing = false; Refresh(); }
        public void BeginUpdate() => updating++;
        public void EndUpdate() { if (updating > 0 && --updating == 0) Refresh(); }
        public void ForceInitialize() => Refresh();

        /// <summary>Builds every bar's strip on the dock control of its side (or straight on the form).</summary>
        internal void Refresh()
        {
            if (initializing || updating > 0 || form == null) return;
            foreach (var bar in Bars) bar.Build(this);
            if (form is Form f) BarShortcuts.Hook(f, Items);
        }

        internal Control DockTarget(BarDockStyle style)
        {
            foreach (var d in DockControls)
                if (d.Dock == ToDock(style) && (d.Manager == null || d.Manager == this)) return d;
            return form;
        }

        /// <summary>
        /// BarDockStyle.None, which in DevExpress leaves a bar floating in its own window, and
        /// Standalone both map to DockStyle.Top here, so every bar in this stub ends up docked to a
        /// side; FloatLocation and FloatSize are only stored.
        /// </summary>
        internal static DockStyle ToDock(BarDockStyle s) =>
            s == BarDockStyle.Left ? DockStyle.Left : s == BarDockStyle.Right ? DockStyle.Right : s == BarDockStyle.Bottom ? DockStyle.Bottom : DockStyle.Top;
    }

    public partial class BarManagerCategoryCollection : Collection<BarManagerCategory>
    {
        public void AddRange(BarManagerCategory[] items) { foreach (var i in items) Add(i); }
    }

    public partial class Bars : Collection<Bar>
    {
        internal BarManager Manager;
        public void AddRange(Bar[] bars) { foreach (var b in bars) Add(b); }
        protected override void InsertItem(int index, Bar item)
        {
            base.InsertItem(index, item);
            if (Manager == null) return;
            item.Manager = Manager;
            Manager.Refresh();
        }
        public Bar this[string name] { get { foreach (var b in this) if (b.BarName == name) return b; return null; } }
    }

    public partial class BarDockControls : Collection<BarDockControl>
    {
        public void AddRange(BarDockControl[] items) { foreach (var i in items) Add(i); }
    }

    public partial class BarOptions
    {
        public bool AllowQuickCustomization { get; set; } = true;
        public bool DrawDragBorder { get; set; } = true;
        public bool UseWholeRow { get; set; }
        public bool MultiLine { get; set; }
        public bool DrawSizeGrip { get; set; }
    }

    /// <summary>A bar: a ToolStrip (a MenuStrip for the main menu or a whole-row bar) holding the bar's links.</summary>
    public partial class Bar : IDisposable
    {
        ToolStrip strip;
        bool visible = true;
        BarDockStyle dockStyle = BarDockStyle.Top;
        internal BarManager Manager;

        public Bar() { LinksPersistInfo = new LinksInfo(ItemLinks); ItemLinks.Changed += (s, e) => Manager?.Refresh(); }
        public Bar(BarManager manager) : this() { manager?.Bars.Add(this); }
        public Bar(BarManager manager, string name) : this() { BarName = name; Text = name; manager?.Bars.Add(this); }

        public string Name { get; set; }
        public string BarName { get; set; }
        public string Text { get; set; }
        public BarCanDockStyle CanDockStyle { get; set; } = BarCanDockStyle.All;
        public int DockCol { get; set; }
        public int DockRow { get; set; }
        public Point FloatLocation { get; set; }
        public Size FloatSize { get; set; }
        public int Offset { get; set; }
        public BarOptions OptionsBar { get; } = new BarOptions();
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public LinksInfo LinksPersistInfo { get; }
        public BarDockStyle DockStyle { get => dockStyle; set { dockStyle = value; Manager?.Refresh(); } }
        public bool Visible { get => visible; set { visible = value; if (strip != null) { strip.Visible = value; (strip.Parent as BarDockControl)?.FitTo(strip); } } }


        internal void Build(BarManager m)
        {
            var target = m.DockTarget(dockStyle);
            bool menu = OptionsBar.MultiLine || OptionsBar.UseWholeRow;
            bool status = m.StatusBar == this;
            if (strip == null || strip.IsDisposed)
            {
                // Unlike DevExpress, which paints its bars itself, this stub shows each bar as a
                // Windows Forms StatusStrip, MenuStrip or ToolStrip, so a bar's look and layout
                // follow those Windows Forms controls.
                strip = status ? new StatusStrip() : menu ? new MenuStrip() : new ToolStrip();
                strip.Text = Text;
                strip.Tag = this;
                strip.ShowItemToolTips = true;
            }
            strip.SuspendLayout();
            BarLayout.Fill(strip.Items, ItemLinks, false);
            strip.Dock = BarManager.ToDock(dockStyle);
            if (strip.Dock == System.Windows.Forms.DockStyle.Left || strip.Dock == System.Windows.Forms.DockStyle.Right)
                strip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow;
            strip.Visible = visible;
            strip.ResumeLayout();
            if (strip.Parent != target)
            {
                strip.Parent?.Controls.Remove(strip);
                target.Controls.Add(strip);
                if (target is Form f && menu && f.MainMenuStrip == null && strip is MenuStrip ms) f.MainMenuStrip = ms;
            }
            if (target is BarDockControl d) d.FitTo(strip);
        }

        public void Dispose() { strip?.Dispose(); strip = null; }
    }

    /// <summary>The strip along one side of the manager's form that its bars are put on.</summary>
    public partial class BarDockControl : Panel
    {
        public BarDockControl() { CausesValidation = false; }
        public BarManager Manager { get; set; }

        internal void FitTo(ToolStrip strip)
        {
            int total = 0;
            foreach (Control c in Controls)
                if (!(c.Tag is Bar b) || b.Visible) total += Dock == DockStyle.Left || Dock == DockStyle.Right ? c.PreferredSize.Width : c.PreferredSize.Height;
            if (Dock == DockStyle.Left || Dock == DockStyle.Right) Width = total; else Height = total;
        }
    }

    /// <summary>A context menu of bar item links, shown as a ContextMenuStrip filled each time it opens.</summary>
    public partial class PopupMenu : Component, ISupportInitialize
    {
        ContextMenuStrip menu;
        internal IBarItemOwner owner;

        public PopupMenu() { LinksPersistInfo = new LinksInfo(ItemLinks); }
        public PopupMenu(IContainer container) : this() { container?.Add(this); }
        public PopupMenu(BarManager manager) : this() { Manager = manager; }

        public event EventHandler Popup;

        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public LinksInfo LinksPersistInfo { get; }
        public string Name { get; set; }
        public BarManager Manager { get => owner as BarManager; set => owner = value; }
        public Ribbon.RibbonControl Ribbon { get => owner as Ribbon.RibbonControl; set => owner = value; }
        public bool Visible => menu != null && menu.Visible;

        public void BeginUpdate() { }
        public void EndUpdate() { }
        public void BeginInit() { }
        public void EndInit() { }

        internal ContextMenuStrip Menu
        {
            get
            {
                if (menu == null)
                {
                    menu = new ContextMenuStrip { ShowItemToolTips = true };
                }
                FillMenu(menu.Items);
                return menu;
            }
        }

        internal virtual void FillMenu(ToolStripItemCollection items)
        {
            foreach (var l in ItemLinks) if (l.Item.Owner == null) l.Item.Owner = owner;
            BarLayout.Fill(items, ItemLinks, true);
        }

        /// <summary>Shows the menu at a screen point.</summary>
        public void ShowPopup(Point screenPoint)
        {
            var m = Menu;
            Popup?.Invoke(this, EventArgs.Empty);
            m.Show(screenPoint);
        }

        public void ShowPopup(BarManager manager, Point screenPoint) { if (owner == null) owner = manager; ShowPopup(screenPoint); }
        public void HidePopup() => menu?.Close();

        protected override void Dispose(bool disposing) { if (disposing) menu?.Dispose(); base.Dispose(disposing); }
    }

    /// <summary>A panel that an item drops down; here it shows in a ToolStripDropDown.</summary>
    public partial class PopupControlContainer : Panel, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        ToolStripDropDown dropDown;
        internal IBarItemOwner owner;
        public PopupControlContainer() { Visible = false; }
        public PopupControlContainer(IContainer container) : this() { container?.Add(this); }
        public new XtraEditors.Controls.BorderStyles BorderStyle { get; set; }
        public Utils.AppearanceObject Appearance { get; } = new Utils.AppearanceObject();
        public BarManager Manager { get => owner as BarManager; set => owner = value; }
        public Ribbon.RibbonControl Ribbon { get => owner as Ribbon.RibbonControl; set => owner = value; }
        public bool CloseOnOuterMouseClick { get; set; } = true;
        /// <summary>
        /// ShowCloseButton is only stored, and no close button is drawn, unlike DevExpress; the
        /// drop-down closes on a click outside because ToolStripDropDown closes that way by
        /// default, whatever CloseOnOuterMouseClick says.
        /// </summary>
        public bool ShowCloseButton { get; set; }

        public void ShowPopup(Point screenPoint)
        {
            if (dropDown == null)
            {
                Parent?.Controls.Remove(this);
                Visible = true;
                dropDown = new ToolStripDropDown { Padding = Padding.Empty };
                dropDown.Items.Add(new ToolStripControlHost(this) { Margin = Padding.Empty, Padding = Padding.Empty, AutoSize = false, Size = Size });
            }
            dropDown.Show(screenPoint);
        }

        public void ShowPopup(BarManager manager, Point screenPoint) => ShowPopup(screenPoint);
        public void HidePopup() => dropDown?.Close();
    }
}
