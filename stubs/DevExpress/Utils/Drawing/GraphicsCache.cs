// Stand-in for DevExpress DevExpress.Utils.Drawing: the drawing cache of custom-draw handlers.
using System.Drawing;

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
