// Stand-in for DevExpress DevExpress.XtraBars.Docking: dock panels as captioned Windows Forms panels docked to a side of the form (with a close button), and the manager that holds them.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Docking
{
    public enum DockingStyle { Float, Top, Bottom, Left, Right, Fill }
    public enum DockVisibility { Visible, Hidden, AutoHide }

    public delegate void DockPanelCancelEventHandler(object sender, DockPanelCancelEventArgs e);
    public delegate void DockPanelEventHandler(object sender, DockPanelEventArgs e);

    public partial class DockPanelEventArgs : EventArgs
    {
        public DockPanelEventArgs(DockPanel panel) { Panel = panel; }
        public DockPanel Panel { get; }
    }

    public partial class DockPanelCancelEventArgs : DockPanelEventArgs
    {
        public DockPanelCancelEventArgs(DockPanel panel) : base(panel) { }
        public bool Cancel { get; set; }
    }

    public partial class DockPanelCollection : Collection<DockPanel>
    {
        public void AddRange(DockPanel[] panels) { foreach (var p in panels) Add(p); }
        public DockPanel this[string text] { get { foreach (var p in this) if (p.Text == text || p.Name == text) return p; return null; } }
    }

    public partial class DockManager : Component, ISupportInitialize
    {
        public DockManager() { }
        public DockManager(IContainer container) { container?.Add(this); }
        public ContainerControl Form { get; set; }
        public DockPanelCollection RootPanels { get; } = new DockPanelCollection();
        public DockPanelCollection Panels { get; } = new DockPanelCollection();
        /// <summary>
        /// TopZIndexControls is only collected in this stub; panels do not keep the listed control
        /// types above them, as DevExpress does.
        /// </summary>
        public DockZIndexNames TopZIndexControls { get; } = new DockZIndexNames();
        public object Images { get; set; }
        public event DockPanelCancelEventHandler ClosingPanel;
        public void BeginInit() { }
        public void EndInit() { }
        /// <summary>
        /// BeginUpdate and EndUpdate do nothing in this stub, so each panel change lays out at
        /// once, unlike DevExpress, which holds back layout updates until EndUpdate.
        /// </summary>
        public void BeginUpdate() { }
        public void EndUpdate() { }
        internal void OnClosing(DockPanelCancelEventArgs e) => ClosingPanel?.Invoke(this, e);
    }

    /// <summary>Names of the control types that stay over the dock panels.</summary>
    public partial class DockZIndexNames : Collection<string>
    {
        public void AddRange(string[] items) { foreach (var i in items) Add(i); }
    }

    public partial class DockPanelOptions
    {
        /// <summary>
        /// ShowMaximizeButton is only stored; this stub never draws a maximize button on the
        /// caption, while DevExpress shows one on panels inside a container.
        /// </summary>
        public bool ShowMaximizeButton { get; set; } = true;
        public bool ShowCloseButton { get; set; } = true;
    }

    /// <summary>A panel docked to a side with its caption and a close button; panels inside a panel share its room one below the other.</summary>
    public partial class DockPanel : Panel
    {
        const int CaptionHeight = 20;
        DockingStyle dock = DockingStyle.Left;
        DockManager manager;

        public DockPanel()
        {
            Padding = new Padding(2, CaptionHeight + 2, 2, 2);
            base.Dock = DockStyle.Left;
            DoubleBuffered = true;
        }

        public event DockPanelCancelEventHandler ClosingPanel;

        public Guid ID { get; set; }
        public Size OriginalSize { get; set; }
        public double SavedSizeFactor { get; set; }
        public Size FloatSize { get; set; }
        public Point FloatLocation { get; set; }
        public bool FloatVertical { get; set; }
        public DockPanelOptions Options { get; } = new DockPanelOptions();
        public Utils.AppearanceObject Appearance { get; } = new Utils.AppearanceObject();
        public int Index { get; set; }
        public ControlContainer ControlContainer { get { foreach (Control c in Controls) if (c is ControlContainer cc) return cc; return null; } }
        internal DockPanel ParentPanel => Parent as DockPanel;
        public DockManager DockManager { get => manager ?? ParentPanel?.DockManager; set => manager = value; }

        public new DockingStyle Dock
        {
            get => dock;
            set
            {
                dock = value;
                // DockingStyle.Float gives DockStyle.None here, so a floating panel stays inside
                // its parent at its own bounds instead of moving to a floating window as in
                // DevExpress; FloatSize, FloatLocation and FloatVertical are only stored.
                base.Dock = value == DockingStyle.Top ? DockStyle.Top : value == DockingStyle.Bottom ? DockStyle.Bottom
                    : value == DockingStyle.Right ? DockStyle.Right : value == DockingStyle.Fill ? (Parent is DockPanel ? DockStyle.None : DockStyle.Fill) : value == DockingStyle.Left ? DockStyle.Left : DockStyle.None;
            }
        }

        public DockVisibility Visibility
        {
            get => Visible ? DockVisibility.Visible : DockVisibility.Hidden;
            // AutoHide counts as shown in this stub, so the panel stays open at full size, and the
            // getter never returns AutoHide; DevExpress collapses an auto-hidden panel to a tab on
            // the form's edge.
            set => Visible = value != DockVisibility.Hidden;
        }

        List<DockPanel> ChildPanels()
        {
            var l = new List<DockPanel>();
            foreach (Control c in Controls) if (c is DockPanel p) l.Add(p);
            return l;
        }

        bool IsContainer => ChildPanels().Count > 0;

        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            if (Appearance.Options.UseBackColor) BackColor = Appearance.BackColor;
            if (Appearance.Options.UseFont) Font = Appearance.Font;
        }

        Splitter splitter;

        /// <summary>A panel docked to a side of a form gets a splitter beside it to resize it.</summary>
        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            Dock = dock;
            splitter?.Parent?.Controls.Remove(splitter);
            if (Parent == null || Parent is DockPanel || base.Dock == DockStyle.None || base.Dock == DockStyle.Fill) return;
            if (splitter == null) splitter = new Splitter { MinSize = 20 };
            splitter.Dock = base.Dock;
            splitter.Visible = Visible;
            Parent.Controls.Add(splitter);
            Parent.Controls.SetChildIndex(splitter, Parent.Controls.GetChildIndex(this));
        }

        protected override void OnDockChanged(EventArgs e)
        {
            base.OnDockChanged(e);
            if (splitter != null && base.Dock != DockStyle.None && base.Dock != DockStyle.Fill) splitter.Dock = base.Dock;
        }

        protected override void OnVisibleChanged(EventArgs e)
        {
            base.OnVisibleChanged(e);
            if (splitter != null && Parent != null) splitter.Visible = Visible;
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (e.Control is DockPanel) Padding = Padding.Empty;
        }

        /// <summary>Child panels share the room one below the other (side by side for a top or bottom container).</summary>
        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            var children = ChildPanels().FindAll(p => p.Visible);
            if (children.Count == 0) return;
            bool across = dock == DockingStyle.Top || dock == DockingStyle.Bottom;
            int n = children.Count, total = across ? ClientSize.Width : ClientSize.Height;
            for (int i = 0; i < n; i++)
            {
                int a = total * i / n, b = total * (i + 1) / n;
                children[i].Bounds = across ? new Rectangle(a, 0, b - a, ClientSize.Height) : new Rectangle(0, a, ClientSize.Width, b - a);
                children[i].Invalidate(true);
            }
            Invalidate();
        }

        /// <summary>Showing a panel shows its container; hiding the last shown panel of a container hides the container.</summary>
        protected override void SetVisibleCore(bool value)
        {
            var parent = ParentPanel;
            if (value && parent != null && !parent.Visible) parent.Visible = true;
            base.SetVisibleCore(value);
            if (parent == null) return;
            if (!value && parent.Visible && !parent.ChildPanels().Exists(c => c != this && c.Visible)) parent.Visible = false;
            parent.PerformLayout();
        }

        Rectangle CloseBox => new Rectangle(Width - CaptionHeight, 2, CaptionHeight - 4, CaptionHeight - 4);

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (IsContainer) return;
            var r = new Rectangle(0, 0, Width, CaptionHeight);
            e.Graphics.FillRectangle(SystemBrushes.ActiveCaption, r);
            TextRenderer.DrawText(e.Graphics, Text, Font, new Rectangle(4, 0, Width - CaptionHeight - 4, CaptionHeight), SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
            if (Options.ShowCloseButton) TextRenderer.DrawText(e.Graphics, "\u00D7", Font, CloseBox, SystemColors.ActiveCaptionText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1);
        }

        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }
        protected override void OnResize(EventArgs e) { base.OnResize(e); Invalidate(); }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (!IsContainer && Options.ShowCloseButton && CloseBox.Contains(e.Location)) Close();
        }

        /// <summary>Closes the panel as its close button does: ClosingPanel may cancel.</summary>
        public void Close()
        {
            var a = new DockPanelCancelEventArgs(this);
            ClosingPanel?.Invoke(this, a);
            DockManager?.OnClosing(a);
            if (a.Cancel) return;
            Visible = false;
        }

        public void Restore() => Visible = true;
    }

    /// <summary>The client area of a dock panel.</summary>
    public partial class ControlContainer : Panel
    {
        public ControlContainer() { base.Dock = DockStyle.Fill; }
        public new DockStyle Dock { get => base.Dock; set { } }
    }
}
