// Stand-in for TX Text Control's ButtonBar, RulerBar and StatusBar (namespace TXTextControl): plain
// Windows Forms controls. The status bar shows the caret's line and column.
using System.Drawing;
using System.Windows.Forms;

namespace TXTextControl
{
    public class ButtonBar : ToolStrip
    {
        public Button[] ButtonPositions { get; set; } = new Button[0];
    }

    public class RulerBar : Panel
    {
        public RulerBarAlignment Alignment { get; set; } = RulerBarAlignment.top;
        public RulerBar() { BackColor = SystemColors.Control; BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle; }
    }

    public class StatusBar : Label
    {
        public string LineText { get; set; } = "Line";
        public string ColumnText { get; set; } = "Column";
        public string PageText { get; set; } = "Page";
        public StatusBar() { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle; TextAlign = ContentAlignment.MiddleLeft; }
        internal void Show(int line, int column) => Text = PageText + " 1  " + LineText + " " + line + "  " + ColumnText + " " + column;
    }
}
