// Stand-in for DevExpress DevExpress.XtraTreeList.Columns: tree list columns, each shown as a DataGridView column of its tree.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraTreeList.Columns
{
    public partial class TreeListColumn : Component
    {
        string caption = "", fieldName = "";
        int width = 75, visibleIndex = -1;
        bool visible;

        public TreeList TreeList { get; internal set; }
        internal DataGridViewColumn GridViewColumn { get; set; }

        public string Name { get; set; } = "";
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; TreeList?.RefreshAll(); } }
        public string Caption { get => caption; set { caption = value ?? ""; if (GridViewColumn != null) GridViewColumn.HeaderText = GetCaption(); } }
        public int Width { get => width; set { width = value; if (GridViewColumn != null && value > 0) { GridViewColumn.Width = value; GridViewColumn.FillWeight = value; } } }
        /// <summary>
        /// Stored only: the grid column's MinimumWidth is never set, so the user can shrink the
        /// column below this value, unlike DevExpress, which keeps columns at or above MinWidth.
        /// </summary>
        public int MinWidth { get; set; }

        /// <summary>Shown columns have a VisibleIndex of 0 or more; hiding a column sets it to -1.</summary>
        public bool Visible
        {
            get => visible;
            set
            {
                if (visible == value) return;
                visible = value;
                if (!value) visibleIndex = -1;
                else if (visibleIndex < 0) visibleIndex = TreeList == null ? 0 : TreeList.Columns.Count(c => c != this && c.Visible);
                TreeList?.RebuildColumns();
            }
        }

        public int VisibleIndex
        {
            get => visibleIndex;
            set { visibleIndex = value < 0 ? -1 : value; visible = value >= 0; TreeList?.RebuildColumns(); }
        }

        public int AbsoluteIndex => TreeList == null ? -1 : TreeList.Columns.IndexOf(this);
        public int ColumnHandle => AbsoluteIndex;
        public RepositoryItem ColumnEdit { get; set; }

        System.Windows.Forms.SortOrder sortOrder;
        /// <summary>Sorts sibling nodes by this column's values.</summary>
        public System.Windows.Forms.SortOrder SortOrder { get => sortOrder; set { sortOrder = value; TreeList?.RefreshRows(); } }
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public TreeListOptionsColumn OptionsColumn { get; } = new TreeListOptionsColumn();

        internal string GetCaption() => string.IsNullOrEmpty(caption) ? fieldName : caption;
        public override string ToString() => GetCaption();
    }

    public partial class TreeListOptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        public bool ReadOnly { get; set; }
    }

    public partial class TreeListColumnCollection : Collection<TreeListColumn>
    {
        readonly TreeList treeList;
        internal TreeListColumnCollection(TreeList treeList) { this.treeList = treeList; }

        /// <summary>The column bound to the field (or, failing that, with the name) given.</summary>
        public TreeListColumn this[string fieldName] =>
            this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            ?? this.FirstOrDefault(c => string.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase));

        public void AddRange(TreeListColumn[] columns) { foreach (var c in columns) Add(c); }

        protected override void InsertItem(int index, TreeListColumn item)
        {
            base.InsertItem(index, item);
            item.TreeList = treeList;
            treeList.RebuildColumns();
        }

        protected override void RemoveItem(int index)
        {
            this[index].TreeList = null;
            base.RemoveItem(index);
            treeList.RebuildColumns();
        }

        protected override void ClearItems()
        {
            foreach (var c in this) c.TreeList = null;
            base.ClearItems();
            treeList.RebuildColumns();
        }
    }
}
