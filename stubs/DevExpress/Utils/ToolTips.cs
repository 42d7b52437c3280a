// Stand-in for DevExpress DevExpress.Utils: super tool tips (title and text items) and the tool-tip controller.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;

namespace DevExpress.Utils
{
    public partial class ToolTipItemImageOptions
    {
        public Image Image { get; set; }
    }

    public partial class ToolTipItem
    {
        public string Text { get; set; }
        public int LeftIndent { get; set; }
        public Image Image { get; set; }
        public ToolTipItemImageOptions ImageOptions { get; } = new ToolTipItemImageOptions();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
    }

    public partial class ToolTipTitleItem : ToolTipItem { }

    public partial class SuperToolTip
    {
        public List<ToolTipItem> Items { get; } = new List<ToolTipItem>();

        /// <summary>The text shown for this tip: the items' texts, one per line.</summary>
        public override string ToString() =>
            string.Join("\n", Items.Where(i => !string.IsNullOrEmpty(i.Text)).Select(i => i.Text));
    }

    /// <summary>Shows the tips of the editors given to it through its own Windows Forms tool tip.</summary>
    public partial class ToolTipController : Component
    {
        public ToolTipController() { }
        public ToolTipController(IContainer container) { container?.Add(this); }
        internal System.Windows.Forms.ToolTip Tip { get; } = new System.Windows.Forms.ToolTip();
        public int InitialDelay { get => Tip.InitialDelay; set => Tip.InitialDelay = value; }
        public int AutoPopDelay { get => Tip.AutoPopDelay; set => Tip.AutoPopDelay = value; }
        public bool ShowBeak { get => Tip.IsBalloon; set => Tip.IsBalloon = value; }
        public bool Rounded { get; set; }
        public ToolTipIconSize IconSize { get; set; }
        protected override void Dispose(bool disposing) { if (disposing) Tip.Dispose(); base.Dispose(disposing); }
    }
}
