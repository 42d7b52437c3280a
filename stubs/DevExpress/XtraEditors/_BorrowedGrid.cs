// Stand-in for DevExpress DevExpress.XtraGrid.Views.Grid: the designer files call BeginInit/EndInit on a grid
// view through ISupportInitialize (borrowed for DX2's namespace; the owner may move it).
namespace DevExpress.XtraGrid.Views.Grid
{
    public partial class GridView : System.ComponentModel.ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }
}
