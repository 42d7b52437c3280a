// Stand-in for DevExpress DevExpress.XtraTab: the tab control on a Windows Forms TabControl (hidden pages, header buttons, close buttons) and its pages on TabPage.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraTab
{
    public enum ClosePageButtonShowMode { Default, InActiveTabPageHeader, InActiveTabPageHeaderAndOnMouseHover, InAllTabPageHeaders, InAllTabPagesAndTabControlHeader, InTabControlHeader, InAllTabPagesAndOnMouseHover, InActiveTabPageAndTabControlHeader }
    [Flags] public enum TabButtons { None = 0, Prev = 1, Next = 2, Close = 4, Default = 8 }

    public partial class PageAppearance
    {
        public AppearanceObject Header { get; } = new AppearanceObject();
        public AppearanceObject HeaderActive { get; } = new AppearanceObject();
        public AppearanceObject HeaderHotTracked { get; } = new AppearanceObject();
        public AppearanceObject PageClient { get; } = new AppearanceObject();
    }

    public partial class XtraTabPage : TabPage
    {
        bool pageVisible = true;
        internal XtraTabControl Owner;
        public XtraTabPage() { UseVisualStyleBackColor = true; }
        public XtraTabPage(string text) : this() { Text = text; }
        public bool PageVisible { get => pageVisible; set { pageVisible = value; Owner?.SyncPages(); } }
        public bool PageEnabled { get => Enabled; set => Enabled = value; }
        /// <summary>
        /// Kept only: the TabPage header shows no image in this stub, unlike DevExpress, which
        /// draws the page image in its header.
        /// </summary>
        public Image Image { get; set; }
        public string Tooltip { get => ToolTipText; set => ToolTipText = value; }
        public DefaultBoolean ShowCloseButton { get; set; }
        public PageAppearance Appearance { get; } = new PageAppearance();
        public XtraTabControl TabControl => Owner;
    }

    /// <summary>The control's list of pages, shown or hidden pages alike; the TabControl holds the visible ones.</summary>
    public partial class XtraTabPageCollection : Collection<XtraTabPage>
    {
        readonly XtraTabControl owner;
        internal XtraTabPageCollection(XtraTabControl owner) { this.owner = owner; }
        public void AddRange(XtraTabPage[] pages) { foreach (var p in pages) Add(p); }
        public XtraTabPage Add(string text) { var p = new XtraTabPage(text); Add(p); return p; }
        protected override void InsertItem(int index, XtraTabPage item) { base.InsertItem(index, item); item.Owner = owner; owner.SyncPages(); }
        protected override void RemoveItem(int index) { var p = this[index]; base.RemoveItem(index); p.Owner = null; owner.SyncPages(); }
        protected override void ClearItems() { foreach (var p in this) p.Owner = null; base.ClearItems(); owner.SyncPages(); }
        public XtraTabPage this[string name] { get { foreach (var p in this) if (p.Name == name) return p; return null; } }
    }

    public partial class XtraTabControl : TabControl, ISupportInitialize
    {
        bool syncing;
        XtraTabPage pending;
        DefaultBoolean showTabHeader = DefaultBoolean.Default;
        readonly ToolStrip headerButtons = new ToolStrip { GripStyle = ToolStripGripStyle.Hidden, Dock = DockStyle.None, AutoSize = true, RenderMode = ToolStripRenderMode.System };

        public XtraTabControl()
        {
            TabPages = new XtraTabPageCollection(this);
            CustomHeaderButtons = new Buttons.CustomHeaderButtonCollection(this);
        }

        public event ViewInfo.CustomHeaderButtonEventHandler CustomHeaderButtonClick;

        public new XtraTabPageCollection TabPages { get; }
        public Buttons.CustomHeaderButtonCollection CustomHeaderButtons { get; }
        public new AppearanceObject Appearance { get; } = new AppearanceObject();
        public PageAppearance AppearancePage { get; } = new PageAppearance();
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();
        /// <summary>
        /// Stored only: this stub draws no close buttons on pages, while in DevExpress this mode
        /// decides where page close buttons appear.
        /// </summary>
        public ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        public TabButtons HeaderButtons { get; set; } = TabButtons.Default;
        public DefaultBoolean ShowHeaderFocus { get; set; }
        /// <summary>
        /// Only True turns on a multiline TabControl, so setting False reads back as Default in
        /// this stub; DevExpress gives back the value that was set.
        /// </summary>
        public DefaultBoolean MultiLine { get => base.Multiline ? DefaultBoolean.True : DefaultBoolean.Default; set => base.Multiline = value == DefaultBoolean.True; }
        public object Images { get; set; }

        /// <summary>False hides the page headers (pages are switched from code).</summary>
        public DefaultBoolean ShowTabHeader
        {
            get => showTabHeader;
            set
            {
                showTabHeader = value;
                // DevExpress shows no header area when headers are off; this stub imitates that
                // with flat button headers squeezed to a fixed height of one pixel.
                if (value == DefaultBoolean.False) { base.Appearance = TabAppearance.FlatButtons; ItemSize = new Size(0, 1); SizeMode = TabSizeMode.Fixed; }
                else { base.Appearance = TabAppearance.Normal; SizeMode = TabSizeMode.Normal; }
            }
        }

        public XtraTabPage SelectedTabPage
        {
            get => base.SelectedTab as XtraTabPage;
            set
            {
                pending = value;
                if (value != null && base.TabPages.Contains(value)) { base.SelectedTab = value; pending = null; }
            }
        }

        /// <summary>The index in TabPages (hidden pages count too).</summary>
        public int SelectedTabPageIndex
        {
            get => SelectedTabPage == null ? -1 : TabPages.IndexOf(SelectedTabPage);
            set { if (value >= 0 && value < TabPages.Count) SelectedTabPage = TabPages[value]; }
        }

        public void BeginInit() => syncing = true;
        public void EndInit() { syncing = false; SyncPages(); }

        /// <summary>Puts the visible pages, in order, into the TabControl.</summary>
        internal void SyncPages()
        {
            if (syncing) return;
            var want = new List<TabPage>();
            foreach (var p in TabPages) if (p.PageVisible) want.Add(p);
            bool same = want.Count == base.TabPages.Count;
            for (int i = 0; same && i < want.Count; i++) same = base.TabPages[i] == want[i];
            if (same) return;
            var sel = SelectedTabPage;
            syncing = true;
            try
            {
                SuspendLayout();
                base.TabPages.Clear();
                foreach (var p in want) base.TabPages.Add(p);
                if (pending != null && want.Contains(pending)) { sel = pending; pending = null; }
                if (sel != null && want.Contains(sel)) base.SelectedTab = sel;
                ResumeLayout();
            }
            finally { syncing = false; }
        }

        internal void HeaderButtonsChanged()
        {
            headerButtons.Items.Clear();
            foreach (var b in CustomHeaderButtons)
            {
                var btn = b;
                var item = new ToolStripButton(btn.Caption) { Image = btn.Image, ToolTipText = btn.ToolTip, Visible = btn.Visible, Enabled = btn.Enabled };
                if (item.Image != null) item.DisplayStyle = ToolStripItemDisplayStyle.Image;
                item.Click += (s, e) => CustomHeaderButtonClick?.Invoke(this, new ViewInfo.CustomHeaderButtonEventArgs(btn));
                headerButtons.Items.Add(item);
            }
            if (headerButtons.Parent == null && CustomHeaderButtons.Count > 0) Parent?.Controls.Add(headerButtons);
            PlaceHeaderButtons();
        }

        void PlaceHeaderButtons()
        {
            if (headerButtons.Parent == null) return;
            headerButtons.Location = new Point(Right - headerButtons.PreferredSize.Width - 2, Top);
            headerButtons.BringToFront();
        }

        protected override void OnParentChanged(EventArgs e) { base.OnParentChanged(e); if (CustomHeaderButtons.Count > 0) HeaderButtonsChanged(); }
        protected override void OnLocationChanged(EventArgs e) { base.OnLocationChanged(e); PlaceHeaderButtons(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); PlaceHeaderButtons(); }
    }
}

namespace DevExpress.XtraTab.ViewInfo
{
    public delegate void CustomHeaderButtonEventHandler(object sender, CustomHeaderButtonEventArgs e);

    public partial class CustomHeaderButtonEventArgs : EventArgs
    {
        public CustomHeaderButtonEventArgs(Buttons.CustomHeaderButton button) { Button = button; }
        public Buttons.CustomHeaderButton Button { get; }
    }

}

namespace DevExpress.XtraTab.Buttons
{
    using DevExpress.XtraEditors.Controls;

    /// <summary>A button in the tab header row, shown as a ToolStrip button beside the headers.</summary>
    public partial class CustomHeaderButton
    {
        public CustomHeaderButton() { }
        public CustomHeaderButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, XtraEditors.ImageLocation imageLocation,
            Image image, AppearanceObject appearance, string toolTip, object tag, SuperToolTip superTip, bool enableImageTransparency)
        {
            Kind = kind; Caption = caption; Width = width; Enabled = enabled; Visible = visible; ImageLocation = imageLocation;
            Image = image; Appearance = appearance; ToolTip = toolTip; Tag = tag; SuperTip = superTip;
        }
        public ButtonPredefines Kind { get; set; }
        public string Caption { get; set; }
        public int Width { get; set; } = -1;
        public bool Enabled { get; set; } = true;
        public bool Visible { get; set; } = true;
        public XtraEditors.ImageLocation ImageLocation { get; set; }
        public Image Image { get; set; }
        public AppearanceObject Appearance { get; set; }
        public string ToolTip { get; set; }
        public object Tag { get; set; }
        public SuperToolTip SuperTip { get; set; }
    }

    public partial class CustomHeaderButtonCollection : Collection<CustomHeaderButton>
    {
        readonly XtraTabControl owner;
        internal CustomHeaderButtonCollection(XtraTabControl owner) { this.owner = owner; }
        public void AddRange(CustomHeaderButton[] buttons) { foreach (var b in buttons) Add(b); }
        /// <summary>
        /// Only inserts refresh the shown buttons here; removing or clearing buttons, or changing a
        /// button after it is added, leaves the ToolStrip as it was until the next insert or parent
        /// change, whereas DevExpress redraws the header buttons.
        /// </summary>
        protected override void InsertItem(int index, CustomHeaderButton item) { base.InsertItem(index, item); owner.HeaderButtonsChanged(); }
    }
}
