// Stand-in for DevExpress DevExpress.XtraGrid.Views.Grid: the grid view; its columns become DataGridView columns, and a row handle is the index of the record in the data source.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid.Views.Grid
{
    public partial class GridView : BaseView, ISupportInitialize
    {
        /// <summary>The handle of no row.</summary>
        const int InvalidRowHandle = int.MinValue;

        bool building, settingValue, committing;

        /// <summary>The designer files call these through ISupportInitialize.</summary>
        public void BeginInit() { }
        /// <summary>
        /// BeginInit and EndInit do nothing in this stub, unlike DevExpress, which holds back
        /// layout and data updates of the view between the two calls.
        /// </summary>
        public void EndInit() { }

        public GridView()
        {
            Columns = new GridColumnCollection(this);
            SortInfo = new GridColumnSortInfoCollection(this);
            OptionsView.Changed += ApplyOptions;
            OptionsBehavior.Changed += ApplyOptions;
        }

        public GridColumnCollection Columns { get; }
        public GridColumnSortInfoCollection SortInfo { get; }
        /// <summary>
        /// Group summaries are only stored in this stub and never computed or drawn, unlike
        /// DevExpress, which works out these totals and shows them in group rows or group footers.
        /// </summary>
        public GridGroupSummaryItemCollection GroupSummary { get; } = new GridGroupSummaryItemCollection();
        public StyleFormatConditionCollection FormatConditions { get; } = new StyleFormatConditionCollection();
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        /// <summary>Number of leading sort columns the rows are grouped by; the rows stay sorted by them.</summary>
        public int GroupCount { get; set; }
        /// <summary>
        /// Not read in this stub, which makes no group rows, so GroupCount groups nothing either;
        /// in DevExpress this string formats the text of each group row.
        /// </summary>
        public string GroupFormat { get; set; } = "";

        /// <summary>Raised before a cell editor opens; setting Cancel keeps the cell closed.</summary>
        public event CancelEventHandler ShowingEditor;
        public event CellValueChangedEventHandler CellValueChanged;
        public event CustomRowCellEditEventHandler CustomRowCellEdit;
        public event MouseEventHandler MouseDown;
        public event MouseEventHandler MouseUp;
        public event EventHandler DoubleClick;
        public event EventHandler Click;

        protected override void OnGridControlChanged(GridControl oldGrid, GridControl newGrid)
        {
            if (oldGrid != null) Unhook(oldGrid);
            if (newGrid != null) { Hook(newGrid); RebuildColumns(); }
        }

        /// <summary>The grid when this view is its main view.</summary>
        GridControl Grid => GridControl != null && GridControl.MainView == this ? GridControl : null;

        #region columns
        /// <summary>Makes one DataGridView column for each column of the view.</summary>
        internal void RebuildColumns()
        {
            var g = Grid;
            if (g == null || building) return;
            building = true;
            try
            {
                g.CancelEdit();
                g.Columns.Clear();
                foreach (var c in Columns)
                {
                    var dc = new GridEditColumn(c)
                    {
                        Name = string.IsNullOrEmpty(c.Name) ? c.FieldName : c.Name,
                        DataPropertyName = c.FieldName,
                        HeaderText = c.GetCaption(),
                        Visible = c.Visible,
                        SortMode = c.SortMode,
                    };
                    if (c.Width > 0) { dc.Width = c.Width; dc.FillWeight = c.Width; }
                    dc.DefaultCellStyle.Format = c.DisplayFormat.FormatString;
                    dc.HeaderCell.Style.Alignment = GridColumn.Align(c.AppearanceHeader.TextOptions.HAlignment);
                    c.GridViewColumn = dc;
                    g.Columns.Add(dc);
                }
                ArrangeDisplayOrder();
            }
            finally { building = false; }
            ApplyOptions();
        }

        /// <summary>Orders the shown columns by VisibleIndex.</summary>
        internal void ArrangeDisplayOrder()
        {
            if (Grid == null) return;
            var order = Columns.Where(c => c.GridViewColumn != null)
                .OrderBy(c => c.Visible ? 0 : 1).ThenBy(c => c.VisibleIndex).ThenBy(c => c.AbsoluteIndex).ToList();
            for (int i = 0; i < order.Count; i++) order[i].GridViewColumn.DisplayIndex = i;
        }

        /// <summary>Adds a shown column for each field of the data source.</summary>
        void PopulateColumns(object source)
        {
            var list = new List<GridColumn>();
            foreach (PropertyDescriptor p in ListBindingHelper.GetListItemProperties(source))
                list.Add(new GridColumn { FieldName = p.Name, Name = "col" + p.Name, Caption = p.Name, Visible = true, VisibleIndex = list.Count });
            building = true;
            try { foreach (var c in list) Columns.Add(c); } finally { building = false; }
        }

        internal void BeforeDataSourceChange(object source)
        {
            if (Columns.Count == 0 && source != null) PopulateColumns(source);
            if (Grid != null && Grid.Columns.Count != Columns.Count) RebuildColumns();
        }

        internal void AfterDataSourceChange()
        {
            ApplySort();
        }

        /// <summary>Sorts the rows shown by the view's SortInfo (the data source keeps its own order).</summary>
        internal void ApplySort()
        {
            var view = Grid?.BoundView;
            if (view == null) return;
            var parts = SortInfo.Where(s => s.Column != null && view.Table.Columns.Contains(s.Column.FieldName) && s.SortOrder != DevExpress.Data.ColumnSortOrder.None)
                .Select(s => "[" + s.Column.FieldName + "]" + (s.SortOrder == DevExpress.Data.ColumnSortOrder.Descending ? " DESC" : " ASC"));
            var sort = string.Join(", ", parts);
            if (sort.Length > 0 && view.Sort != sort) view.Sort = sort;
        }

        GridColumn ColumnOf(int dataGridViewColumnIndex)
        {
            var g = Grid;
            if (g == null || dataGridViewColumnIndex < 0 || dataGridViewColumnIndex >= g.Columns.Count) return null;
            return (g.Columns[dataGridViewColumnIndex] as GridEditColumn)?.Column;
        }

        GridColumn ColumnOf(string fieldName) => Columns[fieldName];

        public void BestFitColumns() => Grid?.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells);

        /// <summary>Rows are always shown; grouped rows stay together by the sort order.</summary>
        public void ExpandAllGroups() { }
        #endregion

        #region options
        void ApplyOptions()
        {
            var g = Grid;
            if (g == null) return;
            g.RowHeadersVisible = OptionsView.ShowIndicator;
            g.AutoSizeColumnsMode = OptionsView.ColumnAutoWidth ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
            g.ReadOnly = !OptionsBehavior.Editable || OptionsBehavior.ReadOnly;
            foreach (var c in Columns)
                if (c.GridViewColumn != null) c.GridViewColumn.ReadOnly = g.ReadOnly || !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly;
        }
        #endregion

        #region rows and cells
        // A row handle is the index of the record in the data source (the DataTable's rows, the
        // DataView or the list as given), whatever order the grid shows the rows in; without a
        // data source it is the grid row index.

        IList SourceList => GridControl?.DataSource == null ? null : ListBindingHelper.GetList(GridControl.DataSource) as IList;

        /// <summary>The handle of the record shown in a grid row.</summary>
        int HandleOfRow(int gridRow)
        {
            // A handle here is the record's index in the data source, so sorting the shown rows
            // leaves every handle unchanged; in DevExpress handles follow the sorted and filtered
            // order, and group rows get negative handles.
            var g = Grid;
            if (g == null || gridRow < 0 || gridRow >= g.Rows.Count) return InvalidRowHandle;
            var item = g.Rows[gridRow].DataBoundItem;
            var list = SourceList;
            if (item == null || list == null) return gridRow;
            if (item is DataRowView drv && list is DataView dv)
            {
                for (int i = 0; i < dv.Count; i++) if (dv[i].Row == drv.Row) return i;
                return InvalidRowHandle;
            }
            return list.IndexOf(item);
        }

        /// <summary>The grid row that shows the record of a handle, or -1.</summary>
        int RowOfHandle(int rowHandle)
        {
            var g = Grid;
            if (g == null || !IsValidRowHandle(rowHandle)) return -1;
            var list = SourceList;
            if (list == null) return rowHandle;
            var item = list[rowHandle];
            var row = (item as DataRowView)?.Row;
            for (int r = 0; r < g.Rows.Count; r++)
            {
                var bound = g.Rows[r].DataBoundItem;
                if (row != null ? (bound as DataRowView)?.Row == row : Equals(bound, item)) return r;
            }
            return -1;
        }

        /// <summary>Number of records (rows when unbound).</summary>
        public int RowCount => Grid == null ? 0 : SourceList?.Count ?? Grid.Rows.Count;

        bool IsValidRowHandle(int rowHandle)
        {
            if (Grid == null || rowHandle < 0) return false;
            var list = SourceList;
            return rowHandle < (list?.Count ?? Grid.Rows.Count);
        }

        public int FocusedRowHandle
        {
            get
            {
                var g = Grid;
                int row = g?.CurrentCell?.RowIndex ?? g?.CurrentRow?.Index ?? -1;
                if (row >= 0) return HandleOfRow(row);
                // With records but no current cell yet (the grid is not shown), the first record has the focus.
                if (RowCount == 0) return InvalidRowHandle;
                return g.Rows.Count > 0 ? HandleOfRow(0) : 0;
            }
            set
            {
                var g = Grid;
                int row = RowOfHandle(value);
                if (g == null || row < 0) return;
                int col = g.CurrentCell?.ColumnIndex ?? FirstShownColumnIndex(g);
                if (col >= 0) g.CurrentCell = g.Rows[row].Cells[col];
            }
        }

        static int FirstShownColumnIndex(DataGridView g)
        {
            var c = g.Columns.GetFirstColumn(DataGridViewElementStates.Visible);
            return c?.Index ?? -1;
        }

        public GridColumn FocusedColumn
        {
            get => Grid?.CurrentCell == null ? null : ColumnOf(Grid.CurrentCell.ColumnIndex);
            set
            {
                var g = Grid;
                if (g == null || value?.GridViewColumn == null || !value.GridViewColumn.Visible) return;
                int row = g.CurrentCell?.RowIndex ?? (g.Rows.Count > 0 ? 0 : -1);
                if (row >= 0) g.CurrentCell = g.Rows[row].Cells[value.GridViewColumn.Index];
            }
        }

        /// <summary>Handles of the selected rows, top first; without a selection, the focused row.</summary>
        public int[] GetSelectedRows()
        {
            var g = Grid;
            if (g == null) return new int[0];
            var rows = g.SelectedCells.Cast<DataGridViewCell>().Select(c => c.RowIndex)
                .Concat(g.SelectedRows.Cast<DataGridViewRow>().Select(r => r.Index))
                .Where(i => i >= 0).Distinct().OrderBy(i => i).Select(HandleOfRow).Where(h => h >= 0).ToArray();
            if (rows.Length == 0 && IsValidRowHandle(FocusedRowHandle)) rows = new[] { FocusedRowHandle };
            return rows;
        }

        /// <summary>The record of the row: a DataRowView for tables.</summary>
        object GetRow(int rowHandle)
        {
            if (!IsValidRowHandle(rowHandle)) return null;
            var list = SourceList;
            return list != null ? list[rowHandle] : Grid.Rows[rowHandle].DataBoundItem;
        }

        public DataRow GetDataRow(int rowHandle) => (GetRow(rowHandle) as DataRowView)?.Row;

        public object GetRowCellValue(int rowHandle, GridColumn column) => column == null ? null : GetRowCellValue(rowHandle, column.FieldName, column);

        public object GetRowCellValue(int rowHandle, string fieldName) => GetRowCellValue(rowHandle, fieldName, ColumnOf(fieldName));

        object GetRowCellValue(int rowHandle, string fieldName, GridColumn column)
        {
            if (!IsValidRowHandle(rowHandle)) return null;
            var item = GetRow(rowHandle);
            if (item is DataRowView drv)
            {
                if (drv.Row.Table.Columns.Contains(fieldName)) return drv.Row.RowState == DataRowState.Deleted ? null : drv.Row[fieldName];
            }
            else if (item != null)
            {
                var p = TypeDescriptor.GetProperties(item).Find(fieldName, true);
                if (p != null) return p.GetValue(item);
            }
            int row = RowOfHandle(rowHandle);
            if (column?.GridViewColumn == null || row < 0) return null;
            return Grid.Rows[row].Cells[column.GridViewColumn.Index].Value;
        }

        /// <summary>The value of the focused cell (the editor's text while a cell is edited).</summary>
        public object GetFocusedValue()
        {
            var g = Grid;
            if (g?.CurrentCell == null) return null;
            if (g.IsCurrentCellInEditMode && g.EditingControl != null) return g.EditingControl.Text;
            return GetRowCellValue(FocusedRowHandle, ColumnOf(g.CurrentCell.ColumnIndex));
        }

        public void SetRowCellValue(int rowHandle, GridColumn column, object value)
        {
            if (column != null) SetRowCellValue(rowHandle, column.FieldName, column, value);
        }

        public void SetRowCellValue(int rowHandle, string fieldName, object value) => SetRowCellValue(rowHandle, fieldName, ColumnOf(fieldName), value);

        void SetRowCellValue(int rowHandle, string fieldName, GridColumn column, object value)
        {
            if (!IsValidRowHandle(rowHandle)) return;
            var item = GetRow(rowHandle);
            int row = RowOfHandle(rowHandle);
            settingValue = true;
            try
            {
                if (item is DataRowView drv && drv.Row.Table.Columns.Contains(fieldName))
                    drv.Row[fieldName] = value ?? DBNull.Value;
                else if (item != null && TypeDescriptor.GetProperties(item).Find(fieldName, true) is PropertyDescriptor p)
                    p.SetValue(item, value);
                else if (column?.GridViewColumn != null && row >= 0)
                    Grid.Rows[row].Cells[column.GridViewColumn.Index].Value = value;
                else return;
                if (row >= 0) Grid.InvalidateRow(row);
            }
            finally { settingValue = false; }
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, column, value));
        }

        public void SetFocusedRowCellValue(GridColumn column, object value) => SetRowCellValue(FocusedRowHandle, column, value);
        public void SetFocusedRowCellValue(string fieldName, object value) => SetRowCellValue(FocusedRowHandle, fieldName, value);

        void DeleteRow(int rowHandle)
        {
            var g = Grid;
            if (g == null || !IsValidRowHandle(rowHandle)) return;
            g.CancelEdit();
            var item = GetRow(rowHandle);
            if (item is DataRowView drv) drv.Row.Delete();
            else if (item != null && SourceList is IList list) list.Remove(item);
            else g.Rows.RemoveAt(rowHandle);
        }

        public void DeleteSelectedRows()
        {
            foreach (var h in GetSelectedRows().OrderByDescending(i => i)) DeleteRow(h);
        }

        /// <summary>The editor open in the focused cell, or null.</summary>
        public BaseEdit ActiveEditor => Grid?.EditingControl as BaseEdit;

        /// <summary>Ends editing, storing the editor's value in the cell; nothing while the cell's own commit raises CellValueChanged,
        /// which the grid raises inside EndEdit (a handler's UpdateCurrentRow ended the edit again, over and over).</summary>
        public void CloseEditor() { var g = Grid; if (g != null && g.IsCurrentCellInEditMode && !committing) g.EndEdit(); }

        /// <summary>Stores the focused row's values in the data source.</summary>
        public bool UpdateCurrentRow()
        {
            var g = Grid;
            if (g == null) return true;
            CloseEditor();
            if (g.DataSource != null && g.BindingContext != null)
                g.BindingContext[g.DataSource, g.DataMember]?.EndCurrentEdit();
            // Always true in this stub; DevExpress returns false when the row fails validation and
            // stays unsaved.
            return true;
        }

        public GridHitInfo CalcHitInfo(Point pt) => CalcHitInfo(pt.X, pt.Y);

        public GridHitInfo CalcHitInfo(int x, int y)
        {
            var info = new GridHitInfo { RowHandle = InvalidRowHandle };
            var g = Grid;
            if (g == null) return info;
            var ht = g.HitTest(x, y);
            info.Column = ColumnOf(ht.ColumnIndex);
            switch (ht.Type)
            {
                case DataGridViewHitTestType.Cell: info.RowHandle = HandleOfRow(ht.RowIndex); info.HitTest = GridHitTest.RowCell; break;
                case DataGridViewHitTestType.RowHeader: info.RowHandle = HandleOfRow(ht.RowIndex); info.HitTest = GridHitTest.RowIndicator; break;
                case DataGridViewHitTestType.ColumnHeader: info.HitTest = GridHitTest.Column; break;
                // Any area other than a cell, a row header or a column header counts as EmptyRow
                // in this stub, while DevExpress tells apart many more areas, such as footers,
                // group rows and the space below the last row.
                default: info.HitTest = GridHitTest.EmptyRow; break;
            }
            return info;
        }
        #endregion

        #region events from the grid
        void Hook(GridControl g)
        {
            g.CellBeginEdit += Grid_CellBeginEdit;
            g.CellValueChanged += Grid_CellValueChanged;
            g.CellFormatting += Grid_CellFormatting;
            g.MouseDown += Grid_MouseDown;
            g.MouseUp += Grid_MouseUp;
            g.DoubleClick += Grid_DoubleClick;
            g.Click += Grid_Click;
        }

        void Unhook(GridControl g)
        {
            g.CellBeginEdit -= Grid_CellBeginEdit;
            g.CellValueChanged -= Grid_CellValueChanged;
            g.CellFormatting -= Grid_CellFormatting;
            g.MouseDown -= Grid_MouseDown;
            g.MouseUp -= Grid_MouseUp;
            g.DoubleClick -= Grid_DoubleClick;
            g.Click -= Grid_Click;
        }

        bool IsMine(object sender) => sender == Grid;

        void Grid_CellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            if (!IsMine(sender)) return;
            var args = new CancelEventArgs();
            ShowingEditor?.Invoke(this, args);
            if (args.Cancel) e.Cancel = true;
        }

        void Grid_CellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            if (!IsMine(sender) || settingValue || building || e.RowIndex < 0 || e.ColumnIndex < 0) return;
            var column = ColumnOf(e.ColumnIndex);
            int handle = HandleOfRow(e.RowIndex);
            bool was = committing;
            committing |= Grid.IsCurrentCellInEditMode;
            try { CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(handle, column, GetRowCellValue(handle, column))); }
            finally { committing = was; }
        }

        void Grid_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
        {
            if (!IsMine(sender) || e.RowIndex < 0) return;
            var column = ColumnOf(e.ColumnIndex);
            if (Appearance.Row.Options.UseBackColor && !Appearance.Row.BackColor.IsEmpty) e.CellStyle.BackColor = Appearance.Row.BackColor;
            if (Appearance.Row.Options.UseForeColor && !Appearance.Row.ForeColor.IsEmpty) e.CellStyle.ForeColor = Appearance.Row.ForeColor;
            if (Appearance.SelectedRow.Options.UseBackColor && !Appearance.SelectedRow.BackColor.IsEmpty) e.CellStyle.SelectionBackColor = Appearance.SelectedRow.BackColor;
            if (Appearance.SelectedRow.Options.UseForeColor && !Appearance.SelectedRow.ForeColor.IsEmpty) e.CellStyle.SelectionForeColor = Appearance.SelectedRow.ForeColor;
            if (column == null) return;
            var align = GridColumn.Align(column.AppearanceCell.TextOptions.HAlignment);
            if (align != DataGridViewContentAlignment.NotSet) e.CellStyle.Alignment = align;
            if (column.AppearanceCell.Options.UseBackColor) e.CellStyle.BackColor = column.AppearanceCell.BackColor;
            if (column.AppearanceCell.Options.UseForeColor) e.CellStyle.ForeColor = column.AppearanceCell.ForeColor;
            foreach (var fc in FormatConditions)
            {
                if (fc.Column != null && fc.Column != column) continue;
                var value = fc.Column == null || fc.Column == column ? e.Value : GetRowCellValue(HandleOfRow(e.RowIndex), fc.Column);
                if (!fc.Matches(value)) continue;
                if (!fc.Appearance.BackColor.IsEmpty) e.CellStyle.BackColor = fc.Appearance.BackColor;
                if (!fc.Appearance.ForeColor.IsEmpty) e.CellStyle.ForeColor = fc.Appearance.ForeColor;
            }
        }

        void Grid_MouseDown(object sender, MouseEventArgs e) { if (IsMine(sender)) MouseDown?.Invoke(this, e); }
        void Grid_MouseUp(object sender, MouseEventArgs e) { if (IsMine(sender)) MouseUp?.Invoke(this, e); }
        void Grid_DoubleClick(object sender, EventArgs e) { if (IsMine(sender)) DoubleClick?.Invoke(this, e); }
        void Grid_Click(object sender, EventArgs e) { if (IsMine(sender)) Click?.Invoke(this, e); }

        /// <summary>Picks the editor of a cell: the column's ColumnEdit, which CustomRowCellEdit may change.</summary>
        internal RepositoryItem EditorFor(int rowHandle, GridColumn column)
        {
            var args = new CustomRowCellEditEventArgs(rowHandle, column, column?.ColumnEdit);
            CustomRowCellEdit?.Invoke(this, args);
            return args.RepositoryItem;
        }
        #endregion
    }

    /// <summary>The DataGridView column that shows a view's GridColumn.</summary>
    public partial class GridEditColumn : DataGridViewColumn
    {
        public GridEditColumn() : base(new GridEditCell()) { }
        public GridEditColumn(GridColumn column) : this() { Column = column; }
        public GridColumn Column { get; private set; }

        public override object Clone()
        {
            var c = (GridEditColumn)base.Clone();
            c.Column = Column;
            return c;
        }
    }

    /// <summary>A text cell that edits with the editor its column's ColumnEdit names.</summary>
    public partial class GridEditCell : DataGridViewTextBoxCell
    {
        RepositoryItem Editor
        {
            get
            {
                var column = (OwningColumn as GridEditColumn)?.Column;
                return column?.View == null ? column?.ColumnEdit : column.View.EditorFor(RowIndex, column);
            }
        }

        public override Type EditType => GridEditors.EditorType(Editor);

        public override void InitializeEditingControl(int rowIndex, object initialFormattedValue, DataGridViewCellStyle dataGridViewCellStyle)
        {
            if (!GridEditors.OnMono) base.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle);
            GridEditors.Prepare(DataGridView.EditingControl, Editor, initialFormattedValue);
        }

        public override void PositionEditingControl(bool setLocation, bool setSize, System.Drawing.Rectangle cellBounds, System.Drawing.Rectangle cellClip, DataGridViewCellStyle cellStyle,
            bool singleVerticalBorderAdded, bool singleHorizontalBorderAdded, bool isFirstDisplayedColumn, bool isFirstDisplayedRow)
        {
            if (GridEditors.OnMono) GridEditors.Position(DataGridView?.EditingControl, setLocation, setSize, cellBounds);
            else base.PositionEditingControl(setLocation, setSize, cellBounds, cellClip, cellStyle, singleVerticalBorderAdded, singleHorizontalBorderAdded, isFirstDisplayedColumn, isFirstDisplayedRow);
        }
    }

    public partial class CustomRowCellEditEventArgs : EventArgs
    {
        public CustomRowCellEditEventArgs(int rowHandle, GridColumn column, RepositoryItem repositoryItem)
        {
            RowHandle = rowHandle;
            Column = column;
            RepositoryItem = repositoryItem;
        }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public RepositoryItem RepositoryItem { get; set; }
    }

    public delegate void CustomRowCellEditEventHandler(object sender, CustomRowCellEditEventArgs e);

    public enum GroupFooterShowMode { Hidden, VisibleIfExpanded, VisibleAlways }

    public partial class GridOptionsView
    {
        bool showIndicator = true, columnAutoWidth = true;
        internal event Action Changed;
        /// <summary>
        /// ShowGroupPanel and GroupFooterShowMode are kept but never read in this stub, which draws
        /// no group panel or group footers, unlike DevExpress.
        /// </summary>
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowIndicator { get => showIndicator; set { showIndicator = value; Changed?.Invoke(); } }
        public bool ColumnAutoWidth { get => columnAutoWidth; set { columnAutoWidth = value; Changed?.Invoke(); } }
        public GroupFooterShowMode GroupFooterShowMode { get; set; } = GroupFooterShowMode.VisibleIfExpanded;
    }

    public partial class GridOptionsBehavior
    {
        bool editable = true, readOnly;
        internal event Action Changed;
        public bool Editable { get => editable; set { editable = value; Changed?.Invoke(); } }
        public bool ReadOnly { get => readOnly; set { readOnly = value; Changed?.Invoke(); } }
    }

    public partial class GridViewAppearances
    {
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        /// <summary>
        /// Of the view's appearances only Row and SelectedRow reach the cells, through
        /// Grid_CellFormatting; FocusedRow, FocusedCell, EvenRow, OddRow, HeaderPanel, GroupRow and
        /// the rest are stored but never painted, unlike DevExpress.
        /// </summary>
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
        public AppearanceObject FixedLine { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    using DevExpress.XtraGrid.Columns;

    public enum GridHitTest { None, RowCell, RowIndicator, Column, EmptyRow }

    /// <summary>What lies under a point of the grid.</summary>
    public partial class GridHitInfo
    {
        public int RowHandle { get; internal set; }
        public GridColumn Column { get; internal set; }
        public GridHitTest HitTest { get; internal set; }
        public bool InRowCell => HitTest == GridHitTest.RowCell;
    }
}
