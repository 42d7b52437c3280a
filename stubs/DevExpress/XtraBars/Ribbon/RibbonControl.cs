// Stand-in for DevExpress DevExpress.XtraBars.Ribbon: the ribbon (page headers and the application button on a MenuStrip, the selected page's groups on a ToolStrip), its status bar (StatusStrip), application menu and form.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraBars.Ribbon
{
    [Flags] public enum RibbonItemStyles { Default = 0, Large = 1, SmallWithText = 2, SmallWithoutText = 4, All = 7 }
    public enum RibbonControlStyle { Default, Office2007, Office2010, Office2013, MacOffice, TabletOffice, OfficeUniversal, Office2019 }
    public enum RibbonQuickAccessToolbarLocation { Default, Above, Below, Hidden }
    public enum RibbonPageGroupState { Auto, Expanded, Collapsed }
    public enum RibbonPageCategoryAlignment { Default, Left, Right }
    public enum ShowPageHeadersMode { Default, Show, Hide, ShowOnMultiplePages }
    public enum RibbonControlColorScheme { Default, Yellow, Blue, Green, Orange, DarkBlue, Purple, Teal, Red }

    public delegate void RibbonPageGroupEventHandler(object sender, RibbonPageGroupEventArgs e);

    public partial class RibbonPageGroupEventArgs : EventArgs
    {
    }

    public partial class RibbonPageGroup : Component
    {
        string text; bool visible = true, enabled = true;
        internal RibbonPage Page;
        public RibbonPageGroup() { ItemLinks.Changed += (s, e) => Page?.Changed(); }
        public RibbonPageGroup(string text) : this() { this.text = text; }
        public event RibbonPageGroupEventHandler CaptionButtonClick;
        public string Name { get; set; }
        public object Tag { get; set; }
        public string Text { get => text; set { text = value; Page?.Changed(); } }
        public bool Visible { get => visible; set { visible = value; Page?.Changed(); } }
        /// <summary>False disables every item shown in the group.</summary>
        public bool Enabled { get => enabled; set { enabled = value; Page?.Changed(); } }
        public SuperToolTip SuperTip { get; set; }
        public bool ShowCaptionButton { get; set; } = true;
        public bool AllowMinimize { get; set; } = true;
        public bool AllowTextClipping { get; set; } = true;
        /// <summary>
        /// State and AllowMinimize are stored only: BuildGroups never collapses a group into one
        /// drop-down button, while DevExpress does this when the ribbon is too narrow.
        /// </summary>
        public RibbonPageGroupState State { get; set; }
        public Image Glyph { get; set; }
        public int ImageIndex { get; set; } = -1;
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public RibbonPage Owner => Page;
        internal bool HasCaptionButtonHandler => CaptionButtonClick != null;
        /// <summary>Runs the group's caption button (the "..." after the group's name).</summary>
        internal void PerformCaptionButtonClick() => CaptionButtonClick?.Invoke(this, new RibbonPageGroupEventArgs());
    }

    public partial class RibbonPageGroupCollection : Collection<RibbonPageGroup>
    {
        internal RibbonPage Page;
        public void AddRange(RibbonPageGroup[] groups) { foreach (var g in groups) Add(g); }
        protected override void InsertItem(int index, RibbonPageGroup item) { base.InsertItem(index, item); item.Page = Page; Page?.Changed(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Page?.Changed(); }
        public RibbonPageGroup this[string text] { get { foreach (var g in this) if (g.Text == text || g.Name == text) return g; return null; } }
    }

    public partial class RibbonPageImageOptions
    {
        public Image Image { get; set; }
        public int ImageIndex { get; set; } = -1;
    }

    public partial class RibbonPage : Component
    {
        string text; bool visible = true;
        internal RibbonControl Ribbon;
        public RibbonPage() { Groups = new RibbonPageGroupCollection { Page = this }; }
        public RibbonPage(string text) : this() { this.text = text; }
        public string Name { get; set; }
        public object Tag { get; set; }
        public string Text { get => text; set { text = value; Changed(); } }
        public bool Visible { get => visible; set { visible = value; Changed(); } }
        public RibbonPageGroupCollection Groups { get; }
        public RibbonPageImageOptions ImageOptions { get; } = new RibbonPageImageOptions();
        public Image Image { get => ImageOptions.Image; set => ImageOptions.Image = value; }
        internal void Changed() => Ribbon?.Rebuild();
    }

    public partial class RibbonPageCollection : Collection<RibbonPage>
    {
        internal RibbonControl Ribbon;
        public void AddRange(RibbonPage[] pages) { foreach (var p in pages) Add(p); }
        protected override void InsertItem(int index, RibbonPage item) { base.InsertItem(index, item); item.Ribbon = Ribbon; Ribbon?.Rebuild(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Ribbon?.Rebuild(); }
        public RibbonPage this[string text] { get { foreach (var p in this) if (p.Text == text || p.Name == text) return p; return null; } }
    }

    public partial class RibbonQuickAccessToolbar
    {
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
    }

    /// <summary>The ribbon: a MenuStrip row (application menu, page headers, header items) over a ToolStrip row with the selected page's groups.</summary>
    public partial class RibbonControl : Control, ISupportInitialize, IBarItemOwner
    {
        readonly MenuStrip headers = new MenuStrip { Dock = DockStyle.Top, ShowItemToolTips = true };
        readonly ToolStrip groups = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, ShowItemToolTips = true, ImageScalingSize = new Size(32, 32) };
        bool initializing, built;
        RibbonPage selected;
        ShowPageHeadersMode headersMode;
        RibbonStatusBar statusBar;

        public RibbonControl()
        {
            Items.Owner = this;
            Pages.Ribbon = this;
            Dock = DockStyle.Top;
            // The expand/collapse item is hidden and skipped among the header links, so here only
            // code can change Minimized. DevExpress shows it as a button in the header row that
            // minimizes the ribbon.
            ExpandCollapseItem = new BarButtonItem { Visibility = BarItemVisibility.Never };
            PageHeaderItemLinks.Changed += (s, e) => Rebuild();
            // A change to the quick access toolbar's links rebuilds the ribbon, but Rebuild and
            // BuildGroups never lay out Toolbar.ItemLinks, so those links are not shown here,
            // unlike DevExpress.
            Toolbar.ItemLinks.Changed += (s, e) => Rebuild();
            Controls.Add(groups);
            Controls.Add(headers);
            groups.SizeChanged += (s, e) => Height = PreferredHeight();
            headers.SizeChanged += (s, e) => Height = PreferredHeight();
        }

        public event ItemClickEventHandler ItemClick;
        public event EventHandler SelectedPageChanged;

        public BarItems Items { get; } = new BarItems();
        public RibbonPageCollection Pages { get; } = new RibbonPageCollection();
        public BarItemLinkCollection PageHeaderItemLinks { get; } = new BarItemLinkCollection();
        public RibbonQuickAccessToolbar Toolbar { get; } = new RibbonQuickAccessToolbar();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public BarManagerCategoryCollection Categories { get; } = new BarManagerCategoryCollection();
        public BarButtonItem ExpandCollapseItem { get; }
        public object Images { get; set; }
        public object LargeImages { get; set; }
        public int MaxItemId { get; set; }
        public string ApplicationButtonText { get; set; }
        Component appMenu;
        public Component ApplicationButtonDropDownControl { get => appMenu; set { if (appMenu == value) return; appMenu = value; Rebuild(); } }
        /// <summary>
        /// RibbonStyle, ToolbarLocation, PageCategoryAlignment and ColorScheme are not read by
        /// Rebuild or BuildGroups, so the strips look the same for every value. DevExpress paints
        /// the ribbon according to them.
        /// </summary>
        public RibbonControlStyle RibbonStyle { get; set; }
        public RibbonQuickAccessToolbarLocation ToolbarLocation { get; set; }
        public RibbonPageCategoryAlignment PageCategoryAlignment { get; set; }
        public RibbonControlColorScheme ColorScheme { get; set; }
        public DefaultBoolean TransparentEditorsMode { get; set; }
        public bool TransparentEditors { get; set; }
        public bool AllowCustomization { get; set; }
        bool minimized, headersShown, groupsShown;
        /// <summary>
        /// Minimizing here hides the group row outright, and a later header click only changes
        /// SelectedPage. DevExpress instead shows the clicked page's groups as a popup while the
        /// ribbon is minimized.
        /// </summary>
        public bool Minimized { get => minimized; set { minimized = value; groups.Visible = groupsShown && !value; Height = PreferredHeight(); } }
        public Utils.ToolTipController ToolTipController { get; set; }
        public RibbonStatusBar StatusBar { get => statusBar; set { statusBar = value; if (value != null) value.Ribbon = this; } }
        /// <summary>
        /// Only Hide changes the layout here: ShowOnMultiplePages still shows the header when there
        /// is a single page, while DevExpress hides headers in that case.
        /// </summary>
        public ShowPageHeadersMode ShowPageHeadersMode { get => headersMode; set { headersMode = value; Rebuild(); } }

        public RibbonPage SelectedPage
        {
            get => selected;
            set
            {
                if (selected == value) return;
                selected = value;
                if (initializing) return;
                if (selected != null && selected.Visible && Pages.Contains(selected)) BuildGroups(); else Rebuild();
                SelectedPageChanged?.Invoke(this, EventArgs.Empty);
            }
        }

        void IBarItemOwner.RaiseItemClick(ItemClickEventArgs e) => ItemClick?.Invoke(this, e);
        bool IBarItemOwner.Initializing => initializing;

        public void BeginInit() => initializing = true;
        public void EndInit() { initializing = false; Rebuild(); }
        /// <summary>Lays the ribbon out if that has not happened yet.</summary>
        public void ForceInitialize() { if (!built) Rebuild(); }

        // Measured from what is shown, not from Visible (which is false until the form shows).
        int PreferredHeight() => (headersShown ? headers.GetPreferredSize(Size.Empty).Height : 0) + (groupsShown && !minimized ? groups.Height : 0);

        /// <summary>Lays the ribbon out again from its pages, groups and links.</summary>
        internal void Rebuild()
        {
            if (initializing) return;
            built = true;
            foreach (var i in Items) if (i != null && i.Owner == null) i.Owner = this;
            if (selected == null || !selected.Visible || !Pages.Contains(selected))
            {
                selected = null;
                foreach (var p in Pages) if (p.Visible) { selected = p; break; }
            }
            headers.SuspendLayout();
            var olds = new List<ToolStripItem>();
            foreach (ToolStripItem i in headers.Items) olds.Add(i);
            headers.Items.Clear();
            foreach (var o in olds) if (o.Tag is BarItem) BarLayout.DisposeView(o);
            if (ApplicationButtonDropDownControl is PopupMenu app)
            {
                var appButton = new ToolStripMenuItem(string.IsNullOrEmpty(ApplicationButtonText) ? "\u2261" : ApplicationButtonText) { Font = new Font(headers.Font, FontStyle.Bold) };
                appButton.DropDownItems.Add(new ToolStripSeparator());
                appButton.DropDownOpening += (s, e) => { app.owner = app.owner ?? this; app.FillMenu(appButton.DropDownItems); };
                if (app is ApplicationMenu am) am.Opened = appButton;
                headers.Items.Add(appButton);
            }
            bool showHeaders = headersMode != ShowPageHeadersMode.Hide;
            foreach (var p in Pages)
            {
                if (!p.Visible || !showHeaders) continue;
                var page = p;
                var h = new ToolStripMenuItem(p.Text) { Image = p.Image, Tag = page };
                // The page changes after the click has finished in the header row.
                h.Click += (s, e) => { if (IsHandleCreated) BeginInvoke((Action)(() => SelectedPage = page)); else SelectedPage = page; };
                headers.Items.Add(h);
            }
            var right = new List<ToolStripItem>();
            foreach (var l in PageHeaderItemLinks)
            {
                if (l.Item is BarEditItem || l.Item == ExpandCollapseItem) { if (l.Item == ExpandCollapseItem) continue; }
                foreach (var v in l.Item.CreateViews(l, false, false)) { v.Alignment = ToolStripItemAlignment.Right; right.Add(v); }
            }
            for (int i = right.Count - 1; i >= 0; i--) headers.Items.Add(right[i]);
            headers.ResumeLayout();
            headersShown = headers.Items.Count > 0;
            headers.Visible = headersShown;
            BuildGroups();
        }

        /// <summary>Marks the selected page's header and puts its groups in the lower row.</summary>
        void BuildGroups()
        {
            foreach (ToolStripItem h in headers.Items)
                if (h.Tag is RibbonPage hp)
                {
                    ((ToolStripMenuItem)h).Checked = hp == selected;
                    h.Font = hp == selected ? new Font(headers.Font, FontStyle.Bold | FontStyle.Underline) : headers.Font;
                }

            groups.SuspendLayout();
            var links = new List<BarItemLink>();
            var large = new HashSet<BarItemLink>();
            var disabled = new HashSet<BarItemLink>();
            if (selected != null)
            {
                bool first = true;
                foreach (var g in selected.Groups)
                {
                    if (!g.Visible) continue;
                    bool firstInGroup = true;
                    foreach (var l in g.ItemLinks)
                    {
                        var link = l;
                        if ((firstInGroup && !first) && !l.BeginGroup) link = new BarItemLink(l.Item, true);
                        links.Add(link);
                        if (!g.Enabled) disabled.Add(link);
                        if (ShowsLarge(l.Item)) large.Add(link);
                        firstInGroup = false; first = false;
                    }
                    if (g.ShowCaptionButton && g.HasCaptionButtonHandler && !firstInGroup)
                    {
                        var grp = g;
                        var more = new BarButtonItem { Caption = "\u2026", Hint = g.Text };
                        more.ItemClick += (s, e) => grp.PerformCaptionButtonClick();
                        links.Add(new BarItemLink(more, false));
                    }
                }
            }
            var oldGroups = new List<ToolStripItem>();
            foreach (ToolStripItem i in groups.Items) oldGroups.Add(i);
            groups.Items.Clear();
            foreach (var o in oldGroups) if (o.Tag is BarItem) BarLayout.DisposeView(o);
            foreach (var l in links)
            {
                if (l.BeginGroup && l.Item.IsVisible && BarLayout.NeedsSeparator(groups.Items)) groups.Items.Add(new ToolStripSeparator());
                if (l.Item is BarButtonGroup bg) { foreach (var sub in bg.ItemLinks) groups.Items.Add(sub.Item.CreateView(sub, false, false)); continue; }
                foreach (var v in l.Item.CreateViews(l, false, large.Contains(l)))
                {
                    if (disabled.Contains(l)) { BarItem.GroupDisabled.Add(v); v.Enabled = false; }
                    groups.Items.Add(v);
                }
            }
            int tallest = 0;
            foreach (ToolStripItem i in groups.Items) tallest = Math.Max(tallest, i.GetPreferredSize(Size.Empty).Height);
            groups.AutoSize = false;
            groups.Height = Math.Max(25, tallest + groups.Padding.Vertical + 4);
            groups.ResumeLayout();
            groupsShown = selected != null && groups.Items.Count > 0;
            groups.Visible = groupsShown && !minimized;
            Height = PreferredHeight();
            statusBar?.Rebuild();
        }

        /// <summary>Large (image above caption) when the item's style allows it and it has a large image, or asks for large only.</summary>
        static bool ShowsLarge(BarItem i) =>
            i is BarLargeButtonItem || (i.RibbonStyle & RibbonItemStyles.Large) != 0 &&
            (i.RibbonStyle != RibbonItemStyles.All || i.ImageOptions.LargeImage != null || i.ImageOptions.LargeImageIndex >= 0);

        protected override void OnHandleCreated(EventArgs e) { base.OnHandleCreated(e); if (!built) Rebuild(); }

        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            if (Parent is Form f) BarShortcuts.Hook(f, Items);
        }
    }

    /// <summary>The ribbon's status bar: a StatusStrip with its links.</summary>
    public partial class RibbonStatusBar : StatusStrip
    {
        RibbonControl ribbon;
        public RibbonStatusBar() { Dock = DockStyle.Bottom; ShowItemToolTips = true; ItemLinks.Changed += (s, e) => Rebuild(); }
        public BarItemLinkCollection ItemLinks { get; } = new BarItemLinkCollection();
        public RibbonControl Ribbon { get => ribbon; set { ribbon = value; Rebuild(); } }

        internal void Rebuild()
        {
            foreach (var l in ItemLinks) if (l.Item.Owner == null) l.Item.Owner = ribbon;
            SuspendLayout();
            BarLayout.Fill(Items, ItemLinks, false);
            ResumeLayout();
        }
    }

    /// <summary>The menu of the ribbon's application button; the right pane (recent files) is hosted after the commands.</summary>
    public partial class ApplicationMenu : PopupMenu
    {
        ToolStripControlHost rightHost, bottomHost;
        internal ToolStripMenuItem Opened;
        public ApplicationMenu() { }
        public ApplicationMenu(IContainer container) : this() { container?.Add(this); }
        public PopupControlContainer RightPaneControlContainer { get; set; }
        public PopupControlContainer BottomPaneControlContainer { get; set; }
        public bool ShowRightPane { get; set; }

        internal override void FillMenu(ToolStripItemCollection items)
        {
            // Removed one by one, the panes leave the menu's controls and join them again below (Mono's
            // Clear keeps them as the menu's, so they were not shown from the second opening on).
            if (rightHost != null) items.Remove(rightHost);
            if (bottomHost != null) items.Remove(bottomHost);
            base.FillMenu(items);
            if (ShowRightPane && RightPaneControlContainer != null) { items.Add(new ToolStripSeparator()); items.Add(rightHost = Host(rightHost, RightPaneControlContainer)); }
            if (BottomPaneControlContainer != null) { items.Add(new ToolStripSeparator()); items.Add(bottomHost = Host(bottomHost, BottomPaneControlContainer)); }
        }

        static ToolStripControlHost Host(ToolStripControlHost host, PopupControlContainer c)
        {
            if (host != null) return host;
            c.Font = c.Font; // the font of the form it was laid out on: in the menu's larger font Mono leaves the exit button's caption out
            c.Parent?.Controls.Remove(c);
            c.Visible = true;
            return new PaneHost(c) { AutoSize = false, Size = c.Size };
        }

        /// <summary>A pane keeps its own size: Mono's menu layout takes each item's preferred height.</summary>
        sealed class PaneHost : ToolStripControlHost
        {
            public PaneHost(Control c) : base(c) { }
            public override Size GetPreferredSize(Size constrainingSize) => AutoSize ? base.GetPreferredSize(constrainingSize) : Size;
        }

        public new void HidePopup()
        {
            base.HidePopup();
            if (Opened != null) { Opened.DropDown.Close(); (Opened.Owner as ToolStripDropDown)?.Close(); }
        }
    }

    /// <summary>One recent file in the application menu's right pane: a label with a pin image.</summary>
    public partial class AppMenuFileLabel : Label, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        string caption; bool isChecked;
        public AppMenuFileLabel() { ImageAlign = ContentAlignment.MiddleRight; TextAlign = ContentAlignment.MiddleLeft; Cursor = Cursors.Hand; }
        public event EventHandler LabelClick;
        public string Caption { get => caption; set { caption = value; Invalidate(); } }
        public bool Checked { get => isChecked; set { isChecked = value; Invalidate(); } }
        /// <summary>The pin image shown while the file is pinned (Image is shown otherwise).</summary>
        public Image SelectedImage { get; set; }
        Image Shown => isChecked && SelectedImage != null ? SelectedImage : Image;
        public bool AutoHeight { get => AutoSize; set { AutoSize = false; if (value) Height = Math.Max(20, Font.Height + 8); } }

        protected override void OnClick(EventArgs e)
        {
            base.OnClick(e);
            var p = PointToClient(MousePosition);
            if (Shown != null && p.X >= Width - Shown.Width - 4) { Checked = !Checked; return; }
            LabelClick?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            e.Graphics.Clear(BackColor);
            int right = Width;
            var img = Shown;
            if (img != null) { right -= img.Width + 4; e.Graphics.DrawImage(img, right, (Height - img.Height) / 2); }
            string text = (string.IsNullOrEmpty(caption) ? "" : caption.Replace("&", "") + "  ") + Text;
            TextRenderer.DrawText(e.Graphics, text, Font, new Rectangle(4, 0, Math.Max(0, right - 4), Height), ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }
    }

    /// <summary>A form that carries a ribbon.</summary>
    public partial class RibbonForm : XtraEditors.XtraForm
    {
        bool allowDisplayRibbon = true;
        public RibbonControl Ribbon { get; set; }
        public RibbonStatusBar StatusBar { get; set; }

        /// <summary>False hides the form's ribbon (while another window borrows its room).</summary>
        public bool AllowDisplayRibbon
        {
            get => allowDisplayRibbon;
            set
            {
                allowDisplayRibbon = value;
                foreach (Control c in Controls) if (c is RibbonControl r) r.Visible = value;
                if (Ribbon != null) Ribbon.Visible = value;
            }
        }
    }
}
