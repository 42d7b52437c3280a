// Stand-in for DevExpress DevExpress.XtraLayout: the layout control as a Windows Forms panel that keeps its controls where the designer put them.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;

namespace DevExpress.XtraLayout
{
    public partial class BaseLayoutItem : Component
    {
        public string Name { get; set; }
        public string CustomizationFormText { get; set; }
        public bool TextVisible { get; set; } = true;
        public Size Size { get; set; }
    }

    public partial class LayoutControlGroup : BaseLayoutItem, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        public DefaultBoolean EnableIndentsWithoutBorders { get; set; }
        public bool GroupBordersVisible { get; set; } = true;
    }

    public partial class LayoutControl : Panel, ISupportInitialize
    {
        public LayoutControlGroup Root { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
        public void BeginUpdate() => SuspendLayout();
        public void EndUpdate() => ResumeLayout();
    }
}

