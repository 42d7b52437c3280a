// Stand-in for DevExpress DevExpress.XtraGrid.Views.Base: the base of grid views and the event arguments of their cells and rows.
using System;
using System.ComponentModel;
using DevExpress.XtraGrid.Columns;

namespace DevExpress.XtraGrid.Views.Base
{
    /// <summary>A view lays out the rows of the grid control it is joined to.</summary>
    public partial class BaseView : Component
    {
        GridControl gridControl;

        public string Name { get; set; } = "";

        public GridControl GridControl
        {
            get => gridControl;
            set
            {
                if (gridControl == value) return;
                var old = gridControl;
                gridControl = value;
                OnGridControlChanged(old, value);
                if (value != null && value.MainView == null) value.MainView = this;
            }
        }

        protected virtual void OnGridControlChanged(GridControl oldGrid, GridControl newGrid) { }
    }

    public partial class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value)
        {
            RowHandle = rowHandle;
            Column = column;
            Value = value;
        }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object Value { get; }
    }

    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);
}
