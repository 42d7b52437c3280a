// Stand-in for DevExpress DevExpress.XtraTabbedMdi: shows a form's MDI children as tabs (a ToolStrip of page buttons over the maximized children).
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraTab;

namespace DevExpress.XtraTabbedMdi
{
    public delegate void MdiTabPageEventHandler(object sender, MdiTabPageEventArgs e);

    public partial class MdiTabPageEventArgs : EventArgs
    {
        public MdiTabPageEventArgs(XtraMdiTabPage page) { Page = page; }
        public XtraMdiTabPage Page { get; }
    }

    /// <summary>One MDI child's tab.</summary>
    public partial class XtraMdiTabPage
    {
        internal readonly ToolStripButton Button = new ToolStripButton { DisplayStyle = ToolStripItemDisplayStyle.ImageAndText };
        internal XtraTabbedMdiManager Manager;
        int imageIndex = -1;
        internal XtraMdiTabPage(XtraTabbedMdiManager manager, Form child) { Manager = manager; MdiChild = child; Button.Tag = this; Update(); }
        public Form MdiChild { get; }
        DefaultBoolean showClose;
        /// <summary>False takes the close mark off the page's tab.</summary>
        public DefaultBoolean ShowCloseButton { get => showClose; set { showClose = value; Update(); } }
        public int ImageIndex { get => imageIndex; set { imageIndex = value; Update(); } }
        internal void Update()
        {
            Button.Text = MdiChild.Text + (ShowCloseButton == DefaultBoolean.False ? "" : "   \u00D7");
            Button.Image = XtraBars.BarImages.Get(Manager.Images, imageIndex);
        }
    }

    public partial class XtraMdiTabPageCollection : IEnumerable<XtraMdiTabPage>
    {
        internal readonly List<XtraMdiTabPage> List = new List<XtraMdiTabPage>();
        public int Count => List.Count;
        public XtraMdiTabPage this[int index] => List[index];
        internal XtraMdiTabPage this[Form child] { get { foreach (var p in List) if (p.MdiChild == child) return p; return null; } }
        public IEnumerator<XtraMdiTabPage> GetEnumerator() => List.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => List.GetEnumerator();
    }

    /// <summary>Follows the MDI children of MdiParent: each gets a page (a button on a strip at the top of the client area), shown maximized.</summary>
    public partial class XtraTabbedMdiManager : Component, ISupportInitialize
    {
        Form parent;
        XtraMdiTabPage selected;
        readonly ToolStrip strip = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, ShowItemToolTips = true, Visible = false };

        public XtraTabbedMdiManager() { strip.MouseDown += (s, e) => MouseDown?.Invoke(this, e); strip.ItemClicked += StripItemClicked; }
        public XtraTabbedMdiManager(IContainer container) : this() { container?.Add(this); }

        public event MdiTabPageEventHandler PageAdded;
        public event MdiTabPageEventHandler PageRemoved;
        public event EventHandler SelectedPageChanged;
        public event MouseEventHandler MouseDown;

        public XtraMdiTabPageCollection Pages { get; } = new XtraMdiTabPageCollection();
        public PageAppearance AppearancePage { get; } = new PageAppearance();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public ClosePageButtonShowMode ClosePageButtonShowMode { get; set; }
        /// <summary>
        /// The float settings are kept only: this stub never floats a page, while DevExpress can
        /// move a page into its own window on double-click or drag.
        /// </summary>
        public DefaultBoolean FloatOnDoubleClick { get; set; }
        public DefaultBoolean FloatOnDrag { get; set; }
        public object Images { get; set; }
        public LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new LookAndFeel.UserLookAndFeel();

        public Form MdiParent
        {
            get => parent;
            set
            {
                if (parent != null) { parent.MdiChildActivate -= ChildActivated; parent.ControlAdded -= ParentControlAdded; parent.Controls.Remove(strip); }
                parent = value;
                if (parent == null) return;
                parent.MdiChildActivate += ChildActivated;
                parent.ControlAdded += ParentControlAdded;
                parent.Controls.Add(strip);
                PlaceStrip();
            }
        }

        public XtraMdiTabPage SelectedPage
        {
            get => selected;
            set { if (value != null && value.MdiChild != null && !value.MdiChild.IsDisposed) value.MdiChild.Activate(); }
        }

        public void BeginInit() { }
        public void EndInit() { }

        void ParentControlAdded(object sender, ControlEventArgs e) => PlaceStrip();

        /// <summary>The strip sits just above the MDI client, inside the form's other docked bars and panels.</summary>
        void PlaceStrip()
        {
            if (parent != null && strip.Parent == parent) strip.BringToFront();
        }

        void ChildActivated(object sender, EventArgs e)
        {
            var child = parent.ActiveMdiChild;
            if (child != null && Pages[child] == null)
            {
                var page = new XtraMdiTabPage(this, child);
                Pages.List.Add(page);
                strip.Items.Add(page.Button);
                child.TextChanged += (s, a) => page.Update();
                child.FormClosed += (s, a) => Remove(page);
                child.WindowState = FormWindowState.Maximized;
                PageAdded?.Invoke(this, new MdiTabPageEventArgs(page));
                page.Update();
            }
            Select(child == null ? null : Pages[child]);
        }

        void Remove(XtraMdiTabPage page)
        {
            Pages.List.Remove(page);
            strip.Items.Remove(page.Button);
            strip.Visible = Pages.Count > 0;
            PageRemoved?.Invoke(this, new MdiTabPageEventArgs(page));
            if (selected == page) Select(parent?.ActiveMdiChild == null ? null : Pages[parent.ActiveMdiChild]);
        }

        void Select(XtraMdiTabPage page)
        {
            strip.Visible = Pages.Count > 0;
            foreach (var p in Pages) p.Button.Checked = p == page;
            if (page == selected) return;
            selected = page;
            SelectedPageChanged?.Invoke(this, EventArgs.Empty);
        }

        void StripItemClicked(object sender, ToolStripItemClickedEventArgs e)
        {
            if (!(e.ClickedItem.Tag is XtraMdiTabPage page)) return;
            var p = strip.PointToClient(Control.MousePosition);
            // The close mark is the "×" text on the button, and a click within 14 pixels of its
            // right edge counts as a close; ClosePageButtonShowMode is ignored here, although
            // DevExpress places real close buttons by that mode.
            bool onClose = page.ShowCloseButton != DefaultBoolean.False && p.X > e.ClickedItem.Bounds.Right - 14;
            if (onClose) page.MdiChild.Close(); else SelectedPage = page;
        }
    }
}
