// Stand-in for DevExpress DevExpress.XtraGrid.Columns: grid columns, each shown as a DataGridView column of its view's grid.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.XtraGrid.Columns
{
    public partial class GridColumn : Component
    {
        string caption = "", fieldName = "";
        int width = 75, visibleIndex = -1;
        bool visible;
        RepositoryItem columnEdit;

        /// <summary>The view whose Columns hold this column.</summary>
        internal GridView View { get; set; }
        /// <summary>The DataGridView column that shows this column while the grid is built.</summary>
        internal DataGridViewColumn GridViewColumn { get; set; }

        public string Name { get; set; } = "";
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; Changed(true); } }
        public string Caption { get => caption; set { caption = value ?? ""; if (GridViewColumn != null) GridViewColumn.HeaderText = GetCaption(); } }
        public int Width { get => width; set { width = value; if (GridViewColumn != null && value > 0) { GridViewColumn.Width = value; GridViewColumn.FillWeight = value; } } }

        /// <summary>Shown columns have a VisibleIndex of 0 or more; hiding a column sets it to -1.</summary>
        public bool Visible
        {
            get => visible;
            set
            {
                if (visible == value) return;
                visible = value;
                if (!value) visibleIndex = -1;
                else if (visibleIndex < 0) visibleIndex = View == null ? 0 : View.Columns.Count(c => c != this && c.Visible);
                Changed(false);
            }
        }

        public int VisibleIndex
        {
            get => visibleIndex;
            set { visibleIndex = value < 0 ? -1 : value; visible = value >= 0; Changed(false); }
        }

        /// <summary>Index of the column in its view's Columns.</summary>
        public int AbsoluteIndex => View == null ? -1 : View.Columns.IndexOf(this);

        /// <summary>The editor the cells of this column edit with.</summary>
        public RepositoryItem ColumnEdit { get => columnEdit; set => columnEdit = value; }

        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public FormatInfo DisplayFormat { get; }
        public GridColumnSummaryItemCollection Summary { get; } = new GridColumnSummaryItemCollection();

        public GridColumn()
        {
            OptionsColumn.Changed += () => { if (GridViewColumn != null) GridViewColumn.SortMode = SortMode; };
            DisplayFormat = new FormatInfo(() => { if (GridViewColumn != null) GridViewColumn.DefaultCellStyle.Format = DisplayFormat.FormatString; });
        }

        /// <summary>The Windows Forms alignment of a horizontal alignment (Default leaves it as it is).</summary>
        internal static DataGridViewContentAlignment Align(HorzAlignment h) =>
            h == HorzAlignment.Center ? DataGridViewContentAlignment.MiddleCenter
            : h == HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight
            : h == HorzAlignment.Near ? DataGridViewContentAlignment.MiddleLeft : DataGridViewContentAlignment.NotSet;

        internal DataGridViewColumnSortMode SortMode => OptionsColumn.AllowSort == DefaultBoolean.False ? DataGridViewColumnSortMode.NotSortable : DataGridViewColumnSortMode.Automatic;

        internal string GetCaption() => string.IsNullOrEmpty(caption) ? fieldName : caption;

        void Changed(bool layout)
        {
            if (GridViewColumn != null && !layout)
            {
                GridViewColumn.Visible = visible;
                View?.ArrangeDisplayOrder();
            }
            else if (GridViewColumn != null) View?.RebuildColumns();
        }

        public override string ToString() => GetCaption();
    }

    public partial class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        DefaultBoolean allowSort = DefaultBoolean.Default;
        internal event System.Action Changed;
        /// <summary>False stops the rows being sorted by a click on this column's header.</summary>
        public DefaultBoolean AllowSort { get => allowSort; set { allowSort = value; Changed?.Invoke(); } }
        public bool AllowFocus { get; set; } = true;
        public bool ReadOnly { get; set; }
    }

    /// <summary>How a column shows numbers and dates: FormatString is the format of its cells.</summary>
    public partial class FormatInfo
    {
        readonly System.Action changed;
        string formatString = "";
        internal FormatInfo(System.Action changed) { this.changed = changed; }
        public string FormatString { get => formatString; set { formatString = value ?? ""; changed(); } }
    }

    /// <summary>Filter settings; the grid here shows no filter row or menu.</summary>
    public partial class OptionsColumnFilter
    {
        public bool AllowFilter { get; set; } = true;
    }

    public partial class GridColumnCollection : Collection<GridColumn>
    {
        readonly GridView view;
        public GridColumnCollection(GridView view) { this.view = view; }

        /// <summary>The column bound to the field (or, failing that, with the name) given.</summary>
        public GridColumn this[string fieldName] =>
            this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            ?? this.FirstOrDefault(c => string.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase));

        public void AddRange(GridColumn[] columns) { foreach (var c in columns) Add(c); }

        protected override void InsertItem(int index, GridColumn item)
        {
            base.InsertItem(index, item);
            item.View = view;
            view.RebuildColumns();
        }

        protected override void RemoveItem(int index)
        {
            this[index].View = null;
            base.RemoveItem(index);
            view.RebuildColumns();
        }

        protected override void ClearItems()
        {
            foreach (var c in this) c.View = null;
            base.ClearItems();
            view.RebuildColumns();
        }
    }

    /// <summary>A column the view sorts its rows by.</summary>
    public partial class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, DevExpress.Data.ColumnSortOrder sortOrder)
        {
            Column = column;
            SortOrder = sortOrder;
        }
        public GridColumn Column { get; }
        public DevExpress.Data.ColumnSortOrder SortOrder { get; }
    }

    public partial class GridColumnSortInfoCollection : Collection<GridColumnSortInfo>
    {
        readonly GridView view;
        public GridColumnSortInfoCollection(GridView view) { this.view = view; }
        public void AddRange(GridColumnSortInfo[] infos) { foreach (var i in infos) Add(i); view.ApplySort(); }
    }
}
