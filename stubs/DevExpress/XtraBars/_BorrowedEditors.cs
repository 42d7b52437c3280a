// Stand-in for DevExpress DevExpress.XtraEditors.Controls and DevExpress.Utils.Drawing: members the bars need before their owner (DX1) writes them; the owner may move them.
using System.Drawing;

namespace DevExpress.XtraEditors.Controls
{
    public enum BorderStyles { Default, NoBorder, Simple, Flat, HotFlat, UltraFlat, Style3D, Office2003 }
}

namespace DevExpress.Utils.Drawing
{
    /// <summary>Drawing on a Graphics (what a custom-draw handler gets as e.Cache).</summary>
    public partial class GraphicsCache
    {
        public GraphicsCache(Graphics g) { Graphics = g; }
        public Graphics Graphics { get; }
        public void FillRectangle(Brush brush, Rectangle r) => Graphics.FillRectangle(brush, r);
    }
}
