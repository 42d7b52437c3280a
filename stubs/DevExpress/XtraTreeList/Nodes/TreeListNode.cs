// Stand-in for DevExpress DevExpress.XtraTreeList.Nodes: tree list nodes, each holding one value per column (or its data row when the tree is bound).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using DevExpress.XtraTreeList.Columns;

namespace DevExpress.XtraTreeList.Nodes
{
    public partial class TreeListNode
    {
        readonly List<object> values = new List<object>();
        bool expanded;

        internal TreeListNode(TreeList treeList, TreeListNode parent, int id)
        {
            TreeList = treeList;
            ParentNode = parent;
            Id = id;
            Nodes = new TreeListNodes(treeList, this);
        }

        public TreeList TreeList { get; }
        public TreeListNode ParentNode { get; internal set; }
        public TreeListNodes Nodes { get; }
        /// <summary>Number of the node in its tree; for a bound tree, the index of its row in the data source.</summary>
        public int Id { get; internal set; }
        /// <summary>The data row of a bound tree's node.</summary>
        internal object DataItem { get; set; }
        public object Tag { get; set; }
        public int ImageIndex { get; set; } = -1;
        public int SelectImageIndex { get; set; } = -1;
        /// <summary>Kept for the node; the tree here draws no state images.</summary>
        public int StateImageIndex { get; set; } = -1;

        internal int Level => ParentNode == null ? 0 : ParentNode.Level + 1;
        public bool HasChildren => Nodes.Count > 0;
        public TreeListNode RootNode { get { var n = this; while (n.ParentNode != null) n = n.ParentNode; return n; } }

        public bool Expanded
        {
            get => expanded;
            set
            {
                if (expanded == value) return;
                expanded = value;
                TreeList?.OnNodeExpandedChanged(this);
            }
        }

        /// <summary>Sets Expanded without events or a new layout (the caller lays out the rows).</summary>
        internal void SetExpandedQuiet(bool value) => expanded = value;

        bool visible = true;
        /// <summary>A hidden node and its children are left out of the shown rows.</summary>
        public bool Visible { get => visible; set { if (visible == value) return; visible = value; TreeList?.RefreshRows(); } }
        internal bool Focused => TreeList?.FocusedNode == this;
        public bool Selected { get => TreeList != null && TreeList.IsNodeSelected(this); set { if (value && TreeList != null) TreeList.FocusedNode = this; } }

        /// <summary>The value of the cell in the column given as a TreeListColumn, a field name or a column index.</summary>
        public object GetValue(object column)
        {
            var col = TreeList?.ResolveColumn(column);
            if (DataItem is DataRowView drv)
            {
                string field = col?.FieldName ?? column as string;
                if (field != null && drv.Row.Table.Columns.Contains(field))
                    return drv.Row.RowState == DataRowState.Deleted ? null : drv.Row[field];
            }
            int i = col?.AbsoluteIndex ?? -1;
            return i >= 0 && i < values.Count ? values[i] : null;
        }

        public void SetValue(object column, object value)
        {
            var col = TreeList?.ResolveColumn(column);
            if (DataItem is DataRowView drv)
            {
                string field = col?.FieldName ?? column as string;
                if (field != null && drv.Row.Table.Columns.Contains(field))
                {
                    TreeList.WriteRowValue(drv.Row, field, value);
                    TreeList.OnNodeValueChanged(this, col, value);
                    return;
                }
            }
            if (col == null) return;
            int i = col.AbsoluteIndex;
            while (values.Count <= i) values.Add(null);
            values[i] = value;
            TreeList?.OnNodeValueChanged(this, col, value);
        }

        /// <summary>The cell value of a column (Item(column) / node(column)).</summary>
        public object this[object column] { get => GetValue(column); set => SetValue(column, value); }

        internal void SetValues(object nodeData)
        {
            values.Clear();
            if (nodeData is object[] arr) values.AddRange(arr);
            else if (nodeData is IEnumerable e && !(nodeData is string)) values.AddRange(e.Cast<object>());
            else if (nodeData != null) values.Add(nodeData);
        }

        public override string ToString() => Convert.ToString(GetValue(0));
    }

    public partial class TreeListNodes : IEnumerable<TreeListNode>
    {
        readonly List<TreeListNode> list = new List<TreeListNode>();

        internal TreeListNodes(TreeList treeList, TreeListNode parent)
        {
            TreeList = treeList;
            ParentNode = parent;
        }

        public TreeList TreeList { get; }
        public TreeListNode ParentNode { get; }
        public int Count => list.Count;
        public TreeListNode this[int index] => list[index];
        public TreeListNode FirstNode => list.Count > 0 ? list[0] : null;

        public int IndexOf(TreeListNode node) => list.IndexOf(node);

        /// <summary>Adds a node with the values given (one per column).</summary>
        public TreeListNode Add(object nodeData) => TreeList.AppendNode(nodeData, ParentNode);

        internal void AddNode(TreeListNode node) { node.ParentNode = ParentNode; list.Add(node); }
        internal void InsertNode(int index, TreeListNode node) { node.ParentNode = ParentNode; list.Insert(index, node); }
        internal void RemoveNode(TreeListNode node) => list.Remove(node);
        internal void ClearList() => list.Clear();

        public void Remove(TreeListNode node) => TreeList.DeleteNode(node);
        public void RemoveAt(int index) => TreeList.DeleteNode(list[index]);
        public void Clear() { if (ParentNode == null) TreeList.ClearNodes(); else foreach (var n in list.ToList()) TreeList.DeleteNode(n); }

        public IEnumerator<TreeListNode> GetEnumerator() => list.ToList().GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }
}
