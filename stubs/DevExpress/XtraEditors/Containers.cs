// Stand-in for DevExpress DevExpress.XtraEditors: GroupControl (GroupBox), PanelControl and PopupContainerControl
// (Panel), SplitContainerControl (SplitContainer), XtraForm, XtraFontDialog (FontDialog).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    /// <summary>A group box; it and the Windows Forms controls in it take its appearance's text colour (not its container's).</summary>
    public partial class GroupControl : GroupBox, ISupportInitialize
    {
        public GroupControl() { Appearance.ShowOn(this, SystemColors.ControlText, false); }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public BorderStyles BorderStyle { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>A panel with a border unless BorderStyle is NoBorder; the Windows Forms controls in it take its appearance's
    /// text colour (not its container's).</summary>
    public partial class PanelControl : Panel, ISupportInitialize
    {
        BorderStyles borderStyle;
        public PanelControl() { base.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle; Appearance.ShowOn(this, SystemColors.ControlText, false); }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();

        public new BorderStyles BorderStyle
        {
            get => borderStyle;
            set
            {
                borderStyle = value;
                base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None
                    : value == BorderStyles.Style3D ? System.Windows.Forms.BorderStyle.Fixed3D : System.Windows.Forms.BorderStyle.FixedSingle;
            }
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    /// <summary>The content of a PopupContainerEdit's drop-down; hidden until it drops down. It has one drop-down
    /// of its own, whichever editor opens it.</summary>
    public partial class PopupContainerControl : PanelControl
    {
        ToolStripDropDown drop;
        ToolStripControlHost host;
        PopupContainerEdit openedBy;

        public PopupContainerControl() { Visible = false; }

        internal bool IsOpenFor(PopupContainerEdit edit) => openedBy == edit && drop != null && drop.Visible;

        internal void ShowBelow(PopupContainerEdit edit, bool closeOnOuterClick)
        {
            if (drop == null)
            {
                drop = new ToolStripDropDown { Padding = Padding.Empty };
                host = new ToolStripControlHost(this) { AutoSize = false, Margin = Padding.Empty, Padding = Padding.Empty };
                // Mono's host disposes its control when finalized; both live as long as this control.
                GC.SuppressFinalize(host);
                GC.SuppressFinalize(drop);
                drop.Items.Add(host);
                drop.Closed += (s, e) => { var by = openedBy; openedBy = null; by?.OnPopupClosed(); };
            }
            if (drop.Visible) drop.Close();
            openedBy = edit;
            drop.AutoClose = closeOnOuterClick;
            Visible = true;
            Location = Point.Empty;   // Mono's host keeps the place the control had on its form
            host.Size = Size;
            drop.Show(edit, new Point(0, edit.Height));
        }

        internal void ClosePopup() => drop?.Close();
    }

    /// <summary>One side of a SplitContainerControl: a panel filling the split container's own panel.</summary>
    public partial class SplitGroupPanel : Panel
    {
        readonly SplitContainer owner;
        readonly bool first;
        internal SplitGroupPanel(SplitContainer owner, SplitterPanel panel, bool first)
        {
            this.owner = owner; this.first = first;
            Dock = DockStyle.Fill;
            panel.Controls.Add(this);
        }

        public int MinSize
        {
            get => first ? owner.Panel1MinSize : owner.Panel2MinSize;
            set { if (first) owner.Panel1MinSize = value; else owner.Panel2MinSize = value; }
        }
    }

    public partial class SplitContainerControl : SplitContainer
    {
        public SplitContainerControl()
        {
            Panel1 = new SplitGroupPanel(this, base.Panel1, true);
            Panel2 = new SplitGroupPanel(this, base.Panel2, false);
        }

        public new SplitGroupPanel Panel1 { get; }
        public new SplitGroupPanel Panel2 { get; }
        public int SplitterPosition { get => SplitterDistance; set => SplitterDistance = value; }
    }

    public enum FormBorderEffect { Default, None, Shadow, Glow }

    /// <summary>A form; the colours its Appearance uses become its own when it loads, and disposing it inside its ShowDialog closes it.</summary>
    public partial class XtraForm : Form
    {
        public FormBorderEffect FormBorderEffect { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();

        protected override void OnLoad(System.EventArgs e)
        {
            if (Appearance.Options.UseBackColor) BackColor = Appearance.BackColor;
            if (Appearance.Options.UseForeColor) ForeColor = Appearance.ForeColor;
            base.OnLoad(e);
        }

        // The program's dialogs end by disposing themselves inside ShowDialog, which on Windows ends the dialog and gives
        // back the windows it disabled. Mono gives them back in OnFormClosed, which a dialog disposed with no DialogResult
        // never reaches, so such a dialog is closed first.
        protected override void Dispose(bool disposing)
        {
            if (disposing && Modal) Close();
            base.Dispose(disposing);
        }
    }

    /// <summary>A font dialog that starts from a font and hands back the chosen one.</summary>
    public partial class XtraFontDialog : IDisposable
    {
        readonly Font font;
        public XtraFontDialog(Font font) { this.font = font; }
        public Font ResultFont { get; private set; }

        public DialogResult ShowDialog()
        {
            using (var d = new FontDialog { Font = font })
            {
                var r = d.ShowDialog();
                if (r == DialogResult.OK) ResultFont = d.Font;
                return r;
            }
        }

        // The font dialog lives only inside ShowDialog, so there is nothing left to release.
        public void Dispose() { }
    }
}
