// Stand-in for DevExpress DevExpress.XtraTreeList: the tree list, a DataGridView whose rows are the shown nodes, the first shown column drawn as the tree.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList
{
    public partial class TreeList : DataGridView
    {
        const int GlyphSize = 9;
        readonly List<TreeListNode> shown = new List<TreeListNode>();
        object dataSource;
        IBindingList boundList;
        int nextId, unboundLoad, inRefresh, writingData;
        bool building;
        TreeListNode lastFocused;

        public TreeList()
        {
            Columns = new TreeListColumnCollection(this);
            Nodes = new TreeListNodes(this, null);
            VirtualMode = true;
            AutoGenerateColumns = false;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            AllowUserToResizeRows = false;
            MultiSelect = false;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            RowHeadersVisible = false;
            BackgroundColor = SystemColors.Window;
            CellBorderStyle = DataGridViewCellBorderStyle.None;
            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill;
            OptionsView.Changed += ApplyOptions;
            OptionsBehavior.Changed += ApplyOptions;
            OptionsFind.Changed += ApplyFindBox;
        }

        #region properties
        public new TreeListColumnCollection Columns { get; }
        public TreeListNodes Nodes { get; }
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public StyleFormatConditions.StyleFormatConditionCollection FormatConditions { get; } = new StyleFormatConditions.StyleFormatConditionCollection();
        public TreeListAppearanceCollection Appearance { get; } = new TreeListAppearanceCollection();
        public TreeListOptionsView OptionsView { get; } = new TreeListOptionsView();
        public TreeListOptionsBehavior OptionsBehavior { get; } = new TreeListOptionsBehavior();
        public TreeListOptionsFind OptionsFind { get; } = new TreeListOptionsFind();
        public TreeListOptionsDragAndDrop OptionsDragAndDrop { get; } = new TreeListOptionsDragAndDrop();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public Rectangle CustomizationFormBounds { get; set; }

        DevExpress.XtraEditors.Controls.BorderStyles borderStyle;
        /// <summary>The border: none, a single line, or sunken for Default and Style3D.</summary>
        public new DevExpress.XtraEditors.Controls.BorderStyles BorderStyle
        {
            get => borderStyle;
            set
            {
                borderStyle = value;
                base.BorderStyle = value == DevExpress.XtraEditors.Controls.BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None
                    : value == DevExpress.XtraEditors.Controls.BorderStyles.Default || value == DevExpress.XtraEditors.Controls.BorderStyles.Style3D ? System.Windows.Forms.BorderStyle.Fixed3D
                    : System.Windows.Forms.BorderStyle.FixedSingle;
            }
        }
        /// <summary>Indent of each tree level in pixels.</summary>
        public int TreeLevelWidth { get; set; } = 18;
        /// <summary>Images shown before the node text (an ImageList or an ImageCollection); ImageIndex, or SelectImageIndex when focused, picks one.</summary>
        public object SelectImageList { get; set; }
        public string KeyFieldName { get; set; } = "ID";
        public string ParentFieldName { get; set; } = "ParentID";
        public int AllNodesCount => AllNodes().Count();

        /// <summary>The rows of a bound tree: a DataTable or DataView (nodes are built by KeyFieldName and ParentFieldName).</summary>
        public new object DataSource
        {
            get => dataSource;
            set
            {
                if (boundList != null) boundList.ListChanged -= BoundList_ListChanged;
                dataSource = value;
                boundList = value == null ? null : ListBindingHelper.GetList(value) as IBindingList;
                if (boundList != null) boundList.ListChanged += BoundList_ListChanged;
                if (value != null && Columns.Count == 0) PopulateColumns();
                BuildBoundNodes();
            }
        }
        #endregion

        #region events
        public event NodeEventHandler AfterFocusNode;
        public event BeforeFocusNodeEventHandler BeforeFocusNode;
        public event NodeEventHandler AfterExpand;
        public event NodeEventHandler AfterCollapse;
        public event CellValueChangedEventHandler CellValueChanged;
        public event CustomDrawNodeImagesEventHandler CustomDrawNodeImages;
        public event EventHandler ColumnFilterChanged;
        public event KeyPressEventHandler EditorKeyPress;
        public event DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventHandler ValidatingEditor;
        #endregion

        #region columns
        internal void RebuildColumns()
        {
            if (building) return;
            building = true;
            try
            {
                CancelEdit();
                base.Columns.Clear();
                foreach (var c in Columns)
                {
                    var dc = new TreeListEditColumn(c)
                    {
                        Name = string.IsNullOrEmpty(c.Name) ? c.FieldName : c.Name,
                        HeaderText = c.GetCaption(),
                        Visible = c.Visible,
                        SortMode = DataGridViewColumnSortMode.NotSortable,
                    };
                    if (c.Width > 0) { dc.Width = c.Width; dc.FillWeight = c.Width; }
                    if (c.MinWidth > 2) dc.MinimumWidth = c.MinWidth;
                    dc.HeaderCell.Style.Alignment = DevExpress.XtraGrid.Columns.GridColumn.Align(c.AppearanceHeader.TextOptions.HAlignment);
                    c.GridViewColumn = dc;
                    base.Columns.Add(dc);
                }
                var order = Columns.OrderBy(c => c.Visible ? 0 : 1).ThenBy(c => c.VisibleIndex).ThenBy(c => c.AbsoluteIndex).ToList();
                for (int i = 0; i < order.Count; i++) order[i].GridViewColumn.DisplayIndex = i;
            }
            finally { building = false; }
            ApplyOptions();
            RefreshRows();
        }

        /// <summary>The first shown column: its cells draw the tree.</summary>
        internal TreeListColumn TreeColumn =>
            Columns.Where(c => c.Visible && c.GridViewColumn != null).OrderBy(c => c.GridViewColumn.DisplayIndex).FirstOrDefault();

        TreeListColumn ColumnOf(int index) => index >= 0 && index < base.Columns.Count ? (base.Columns[index] as TreeListEditColumn)?.Column : null;

        /// <summary>A column given as a TreeListColumn, a field name or a column index.</summary>
        internal TreeListColumn ResolveColumn(object column)
        {
            switch (column)
            {
                case TreeListColumn c: return c;
                case string s: return Columns[s];
                case null: return null;
                default:
                    if (column is IConvertible && int.TryParse(Convert.ToString(column), out var i)) return i >= 0 && i < Columns.Count ? Columns[i] : null;
                    return null;
            }
        }

        void PopulateColumns()
        {
            if (dataSource == null) return;
            building = true;
            try
            {
                int i = 0;
                foreach (PropertyDescriptor p in ListBindingHelper.GetListItemProperties(dataSource))
                {
                    bool service = p.Name == KeyFieldName || p.Name == ParentFieldName;
                    if (service && !OptionsBehavior.PopulateServiceColumns) continue;
                    var c = new TreeListColumn { FieldName = p.Name, Caption = p.Name, Name = "col" + p.Name };
                    Columns.Add(c);
                    if (!service) c.VisibleIndex = i++;
                }
            }
            finally { building = false; }
            RebuildColumns();
        }

        public void BestFitColumns()
        {
            if (AutoSizeColumnsMode == DataGridViewAutoSizeColumnsMode.Fill) return;
            AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells);
        }
        #endregion

        #region options
        void ApplyOptions()
        {
            ColumnHeadersVisible = OptionsView.ShowColumns;
            RowHeadersVisible = OptionsView.ShowIndicator;
            AutoSizeColumnsMode = OptionsView.AutoWidth ? DataGridViewAutoSizeColumnsMode.Fill : DataGridViewAutoSizeColumnsMode.None;
            CellBorderStyle = OptionsView.ShowHorzLines && OptionsView.ShowVertLines ? DataGridViewCellBorderStyle.Single
                : OptionsView.ShowHorzLines ? DataGridViewCellBorderStyle.SingleHorizontal
                : OptionsView.ShowVertLines ? DataGridViewCellBorderStyle.SingleVertical : DataGridViewCellBorderStyle.None;
            ReadOnly = !OptionsBehavior.Editable;
            foreach (var c in Columns)
                if (c.GridViewColumn != null) c.GridViewColumn.ReadOnly = ReadOnly || !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly;
        }
        #endregion

        #region nodes
        IEnumerable<TreeListNode> AllNodes() => Walk(Nodes);

        static IEnumerable<TreeListNode> Walk(TreeListNodes nodes)
        {
            foreach (var n in nodes)
            {
                yield return n;
                foreach (var c in Walk(n.Nodes)) yield return c;
            }
        }

        public void BeginUnboundLoad() => unboundLoad++;
        public void EndUnboundLoad() { if (unboundLoad > 0) unboundLoad--; RefreshRows(); }

        /// <summary>Adds a node with one value per column under the parent (a TreeListNode, or a node Id, -1 for the top level).</summary>
        public TreeListNode AppendNode(object nodeData, object parentNode) => AppendNode(nodeData, parentNode, -1, -1, -1);

        /// <summary>As AppendNode, with the node's image indexes.</summary>
        public TreeListNode AppendNode(object nodeData, object parentNode, int imageIndex, int selectImageIndex, int stateImageIndex)
        {
            TreeListNode parent = parentNode as TreeListNode;
            if (parent == null && parentNode != null && !(parentNode is TreeListNode) && int.TryParse(Convert.ToString(parentNode), out var pid) && pid >= 0)
                parent = FindNodeByID(pid);
            var node = new TreeListNode(this, parent, nextId++) { ImageIndex = imageIndex, SelectImageIndex = selectImageIndex, StateImageIndex = stateImageIndex };
            node.SetValues(nodeData);
            (parent?.Nodes ?? Nodes).AddNode(node);
            RefreshRows();
            return node;
        }

        /// <summary>Removes a node and its children (and, in a bound tree, their rows).</summary>
        internal void DeleteNode(TreeListNode node)
        {
            if (node == null) return;
            (node.ParentNode?.Nodes ?? Nodes).RemoveNode(node);
            if (node.DataItem is DataRowView drv)
            {
                writingData++;
                try { foreach (var n in Walk(node.Nodes).Reverse()) (n.DataItem as DataRowView)?.Row.Delete(); drv.Row.Delete(); }
                finally { writingData--; }
            }
            RefreshRows();
        }

        static bool IsAncestor(TreeListNode ancestor, TreeListNode node)
        {
            for (var p = node?.ParentNode; p != null; p = p.ParentNode) if (p == ancestor) return true;
            return false;
        }

        /// <summary>Removes every node (the data source, if any, is left as it is).</summary>
        public void ClearNodes()
        {
            Nodes.ClearList();
            nextId = 0;
            lastFocused = null;
            RefreshRows();
        }

        public void ExpandAll() { BeginUnboundLoad(); try { foreach (var n in AllNodes()) n.Expanded = true; } finally { EndUnboundLoad(); } }
        public void CollapseAll() { BeginUnboundLoad(); try { foreach (var n in AllNodes()) n.Expanded = false; } finally { EndUnboundLoad(); } }

        TreeListNode FindNodeByID(int id) => AllNodes().FirstOrDefault(n => n.Id == id);

        TreeListNode FindNodeByKeyID(object keyID) => FindNodeByFieldValue(KeyFieldName, keyID);

        /// <summary>The first node whose value in the field equals the value given (compared as text when the types differ).</summary>
        public TreeListNode FindNodeByFieldValue(string fieldName, object value) =>
            AllNodes().FirstOrDefault(n => SameValue(n.GetValue(fieldName), value));

        static bool SameValue(object a, object b)
        {
            if (a is DBNull) a = null;
            if (b is DBNull) b = null;
            if (Equals(a, b)) return true;
            if (a == null || b == null) return false;
            return Convert.ToString(a) == Convert.ToString(b);
        }

        /// <summary>The node shown in the row given (rows count from the top of the expanded tree).</summary>
        public TreeListNode GetNodeByVisibleIndex(int visibleIndex) => visibleIndex >= 0 && visibleIndex < shown.Count ? shown[visibleIndex] : null;

        internal void OnNodeExpandedChanged(TreeListNode node)
        {
            RefreshRows();
            if (node.Expanded) AfterExpand?.Invoke(this, new NodeEventArgs(node));
            else AfterCollapse?.Invoke(this, new NodeEventArgs(node));
        }

        internal void InvalidateNode(TreeListNode node)
        {
            int i = shown.IndexOf(node);
            if (i >= 0 && i < Rows.Count) InvalidateRow(i);
        }

        internal void OnNodeValueChanged(TreeListNode node, TreeListColumn column, object value)
        {
            InvalidateNode(node);
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(node, column, value));
        }

        internal void WriteRowValue(DataRow row, string field, object value)
        {
            writingData++;
            try { row[field] = value ?? DBNull.Value; }
            finally { writingData--; }
        }
        #endregion

        #region binding
        void BuildBoundNodes()
        {
            var expandedKeys = new HashSet<string>(AllNodes().Where(n => n.Expanded && n.DataItem != null).Select(n => Convert.ToString(n.GetValue(KeyFieldName))));
            object focusedKey = FocusedNode?.DataItem != null ? FocusedNode.GetValue(KeyFieldName) : null;
            Nodes.ClearList();
            lastFocused = null;
            nextId = 0;
            if (boundList != null)
            {
                var byKey = new Dictionary<string, TreeListNode>();
                var all = new List<TreeListNode>();
                for (int i = 0; i < boundList.Count; i++)
                {
                    var item = boundList[i];
                    if (item is DataRowView drv && drv.Row.RowState == DataRowState.Deleted) continue;
                    var node = new TreeListNode(this, null, i) { DataItem = item };
                    all.Add(node);
                    string key = Convert.ToString(node.GetValue(KeyFieldName));
                    if (!byKey.ContainsKey(key)) byKey[key] = node;
                }
                nextId = boundList.Count;
                foreach (var node in all)
                {
                    var parentValue = node.GetValue(ParentFieldName);
                    byKey.TryGetValue(Convert.ToString(parentValue), out var parent);
                    if (parent == node || parent != null && IsAncestor(node, parent)) parent = null;
                    (parent?.Nodes ?? Nodes).AddNode(node);
                }
                foreach (var node in all)
                    if (expandedKeys.Contains(Convert.ToString(node.GetValue(KeyFieldName)))) node.SetExpandedQuiet(true);
            }
            RefreshRows();
            if (focusedKey != null) { var f = FindNodeByKeyID(focusedKey); if (f != null) FocusedNode = f; }
        }

        void BoundList_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (writingData > 0) return;
            if (e.ListChangedType == ListChangedType.ItemChanged) { if (e.NewIndex >= 0 && e.NewIndex < shown.Count) Invalidate(); return; }
            BuildBoundNodes();
        }
        #endregion

        #region rows
        /// <summary>Shows one row per node whose parents are all expanded.</summary>
        internal void RefreshRows()
        {
            if (unboundLoad > 0 || inRefresh > 0) return;
            inRefresh++;
            try
            {
                var keep = lastFocused;
                int col = CurrentCell?.ColumnIndex ?? -1;
                if (IsCurrentCellInEditMode) EndEdit();
                shown.Clear();
                found = FindMatches();
                AddShown(Nodes);
                if (base.Columns.Count == 0) { Rows.Clear(); return; }
                // A shown tree that was empty gets its top node focused with its first nodes (no focus event).
                if (keep == null && IsHandleCreated && Rows.Count == 0 && shown.Count > 0) lastFocused = keep = shown[0];
                RowCount = shown.Count;
                // A focused node hidden by a collapse hands the focus to its nearest shown parent.
                while (keep != null && !shown.Contains(keep)) keep = keep.ParentNode;
                int row = keep == null ? -1 : shown.IndexOf(keep);
                if (row >= 0)
                {
                    if (col < 0 || !base.Columns[col].Visible) col = TreeColumn?.GridViewColumn.Index ?? -1;
                    if (col >= 0) CurrentCell = Rows[row].Cells[col];
                }
                else if (CurrentCell != null) CurrentCell = null; // a new layout never moves the focus onto a node by itself
                Invalidate();
            }
            finally { inRefresh--; }
            CheckFocusChange();
        }

        internal void RefreshAll() { if (dataSource != null) BuildBoundNodes(); else Invalidate(); }

        #region find box
        TextBox findBox;
        Timer findTimer;
        string findText = "";
        HashSet<TreeListNode> found;

        protected override void OnParentChanged(EventArgs e)
        {
            base.OnParentChanged(e);
            ApplyFindBox();
        }

        void ApplyFindBox()
        {
            // In this stub the find box appears only while OptionsFind.AlwaysVisible is set and
            // the control has a parent. DevExpress can also open its find panel from the keyboard
            // (Ctrl+F) when the find panel is allowed, which has no path here.
            if (!OptionsFind.AlwaysVisible || Parent == null)
            {
                if (findBox != null) findBox.Visible = false;
                return;
            }
            if (findBox == null)
            {
                findBox = new TextBox { Dock = DockStyle.Top };
                findTimer = new Timer();
                findTimer.Tick += (s, e) => { findTimer.Stop(); ApplyFindFilter(findBox.Text); };
                findBox.TextChanged += (s, e) => { findTimer.Stop(); findTimer.Interval = Math.Max(1, OptionsFind.FindDelay); findTimer.Start(); };
            }
            if (findBox.Parent != Parent)
            {
                findBox.Parent?.Controls.Remove(findBox);
                Parent.Controls.Add(findBox);
                if (Dock == DockStyle.Fill) findBox.SendToBack();
            }
            findBox.Visible = true;
        }

        /// <summary>Shows only the nodes whose shown text holds the text given, with their parents; an empty text shows all.</summary>
        void ApplyFindFilter(string text)
        {
            findText = (text ?? "").Trim();
            if (findBox != null && findBox.Text.Trim() != findText) findBox.Text = findText;
            found = FindMatches();
            if (found != null && OptionsFind.ExpandNodesOnIncrementalSearch)
                foreach (var n in found) if (n.HasChildren) n.SetExpandedQuiet(true);
            RefreshRows();
            ColumnFilterChanged?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>The nodes whose text holds the find text, with their parents; null when there is no find text.</summary>
        HashSet<TreeListNode> FindMatches()
        {
            if (findText.Length == 0) return null;
            var set = new HashSet<TreeListNode>();
            var columns = Columns.Where(c => c.Visible).ToList();
            foreach (var n in AllNodes())
            {
                if (!columns.Any(c => Convert.ToString(n.GetValue(c)).IndexOf(findText, StringComparison.CurrentCultureIgnoreCase) >= 0)) continue;
                for (var p = n; p != null && set.Add(p); p = p.ParentNode) { }
            }
            return set;
        }
        #endregion

        void AddShown(TreeListNodes nodes)
        {
            // Only the first column whose SortOrder is set orders the nodes in this stub, and each
            // level is sorted alone. DevExpress sorts by several columns at once, in the order of
            // their SortIndex.
            var sortColumn = Columns.FirstOrDefault(c => c.SortOrder != SortOrder.None);
            IEnumerable<TreeListNode> ordered = nodes;
            if (sortColumn != null)
                ordered = sortColumn.SortOrder == SortOrder.Ascending
                    ? nodes.OrderBy(n => n.GetValue(sortColumn), NodeValueComparer.Instance)
                    : nodes.OrderByDescending(n => n.GetValue(sortColumn), NodeValueComparer.Instance);
            foreach (var n in ordered)
            {
                if (!n.Visible || found != null && !found.Contains(n)) continue;
                shown.Add(n);
                if (n.Expanded) AddShown(n.Nodes);
            }
        }

        protected override void OnCellValueNeeded(DataGridViewCellValueEventArgs e)
        {
            if (e.RowIndex >= 0 && e.RowIndex < shown.Count) e.Value = shown[e.RowIndex].GetValue(ColumnOf(e.ColumnIndex));
            base.OnCellValueNeeded(e);
        }

        protected override void OnCellValuePushed(DataGridViewCellValueEventArgs e)
        {
            base.OnCellValuePushed(e);
            if (e.RowIndex >= 0 && e.RowIndex < shown.Count) shown[e.RowIndex].SetValue(ColumnOf(e.ColumnIndex), e.Value);
        }

        protected override void OnCellValidating(DataGridViewCellValidatingEventArgs e)
        {
            base.OnCellValidating(e);
            if (ValidatingEditor == null || !IsCurrentCellInEditMode) return;
            var args = new DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs(e.FormattedValue);
            ValidatingEditor(this, args);
            if (!args.Valid) e.Cancel = true;
            else if (!Equals(args.Value, e.FormattedValue) && EditingControl != null) EditingControl.Text = Convert.ToString(args.Value);
        }
        #endregion

        #region focus
        public TreeListNode FocusedNode
        {
            get { int r = CurrentCell?.RowIndex ?? -1; return r >= 0 && r < shown.Count ? shown[r] : null; }
            set => SetFocusedNode(value);
        }

        public TreeListColumn FocusedColumn
        {
            get => CurrentCell == null ? null : ColumnOf(CurrentCell.ColumnIndex);
            set
            {
                if (value?.GridViewColumn == null || !value.GridViewColumn.Visible || CurrentCell == null) return;
                CurrentCell = Rows[CurrentCell.RowIndex].Cells[value.GridViewColumn.Index];
            }
        }

        /// <summary>Focuses the node, expanding its parents so that it is shown.</summary>
        public void SetFocusedNode(TreeListNode node)
        {
            if (node == null) return;
            BeginUnboundLoad();
            try { for (var p = node.ParentNode; p != null; p = p.ParentNode) p.SetExpandedQuiet(true); }
            finally { EndUnboundLoad(); }
            int row = shown.IndexOf(node);
            if (row < 0 || row >= Rows.Count) return;
            int col = CurrentCell?.ColumnIndex ?? -1;
            if (col < 0 || !base.Columns[col].Visible) col = TreeColumn?.GridViewColumn.Index ?? -1;
            if (col < 0) return;
            CurrentCell = Rows[row].Cells[col];
        }

        internal bool IsNodeSelected(TreeListNode node)
        {
            int i = shown.IndexOf(node);
            return i >= 0 && i < Rows.Count && (Rows[i].Selected || FocusedNode == node);
        }

        protected override void OnCurrentCellChanged(EventArgs e)
        {
            base.OnCurrentCellChanged(e);
            if (inRefresh == 0) CheckFocusChange();
        }

        void CheckFocusChange()
        {
            var node = FocusedNode;
            // Only a node takes the focus: the grid's own rebinding (as when its form is disposed) passes
            // through no current row, which is no focus change of the tree.
            if (node == null || node == lastFocused) return;
            // The event arguments are not read back after BeforeFocusNode is raised, so a handler
            // cannot stop the focus from moving in this stub. In DevExpress a handler can set
            // CanFocus to false and keep the old node focused.
            BeforeFocusNode?.Invoke(this, new BeforeFocusNodeEventArgs(lastFocused, node));
            lastFocused = node;
            Invalidate();
            AfterFocusNode?.Invoke(this, new NodeEventArgs(node));
        }
        #endregion

        #region drawing and mouse
        Rectangle TreeCellBounds(int row, out int textLeft, out Rectangle glyph, out Rectangle image)
        {
            var col = TreeColumn;
            glyph = image = Rectangle.Empty;
            textLeft = 0;
            if (col == null || row < 0 || row >= shown.Count) return Rectangle.Empty;
            var cell = GetCellDisplayRectangle(col.GridViewColumn.Index, row, false);
            var node = shown[row];
            int x = cell.Left + 2 + node.Level * TreeLevelWidth;
            if (OptionsView.ShowRoot || node.Level > 0) { glyph = new Rectangle(x + (TreeLevelWidth - GlyphSize) / 2, cell.Top + (cell.Height - GlyphSize) / 2, GlyphSize, GlyphSize); x += TreeLevelWidth; }
            var size = ImageSizeOf(SelectImageList);
            if (!size.IsEmpty) { image = new Rectangle(x, cell.Top + (cell.Height - size.Height) / 2, size.Width, size.Height); x += size.Width + 2; }
            textLeft = x;
            return cell;
        }

        static Size ImageSizeOf(object list)
        {
            if (list is ImageList il) return il.ImageSize;
            if (list is DevExpress.Utils.ImageCollection ic) return ic.ImageSize;
            return Size.Empty;
        }

        static Image ImageAt(object list, int index)
        {
            if (index < 0) return null;
            if (list is ImageList il) return index < il.Images.Count ? il.Images[index] : null;
            if (list is DevExpress.Utils.ImageCollection ic) return index < ic.Images.Count ? ic.Images[index] : null;
            return null;
        }

        protected override void OnCellFormatting(DataGridViewCellFormattingEventArgs e)
        {
            base.OnCellFormatting(e);
            if (e.RowIndex < 0 || e.RowIndex >= shown.Count) return;
            var column = ColumnOf(e.ColumnIndex);
            foreach (var fc in FormatConditions)
            {
                if (fc.Column != null && fc.Column != column) continue;
                var value = fc.Column == null ? e.Value : shown[e.RowIndex].GetValue(fc.Column);
                if (!fc.Matches(value)) continue;
                // A matching format condition changes only the back and fore colours of the cell
                // in this stub. DevExpress applies the rest of the condition's appearance as well,
                // such as its font.
                if (!fc.Appearance.BackColor.IsEmpty) e.CellStyle.BackColor = fc.Appearance.BackColor;
                if (!fc.Appearance.ForeColor.IsEmpty) e.CellStyle.ForeColor = fc.Appearance.ForeColor;
            }
            var focused = Appearance.FocusedRow;
            if (focused.Options.UseBackColor && !focused.BackColor.IsEmpty) e.CellStyle.SelectionBackColor = focused.BackColor;
            if (focused.Options.UseForeColor && !focused.ForeColor.IsEmpty) e.CellStyle.SelectionForeColor = focused.ForeColor;
        }

        protected override void OnCellPainting(DataGridViewCellPaintingEventArgs e)
        {
            base.OnCellPainting(e);
            if (e.Handled || e.RowIndex < 0 || e.RowIndex >= shown.Count || ColumnOf(e.ColumnIndex) != TreeColumn) return;
            var node = shown[e.RowIndex];
            TreeCellBounds(e.RowIndex, out int textLeft, out var glyph, out var imageBox);
            bool selected = (e.State & DataGridViewElementStates.Selected) != 0;
            using (var back = new SolidBrush(selected ? e.CellStyle.SelectionBackColor : e.CellStyle.BackColor))
                e.Graphics.FillRectangle(back, e.CellBounds);
            var lineColor = Appearance.TreeLine.Options.UseBackColor && !Appearance.TreeLine.BackColor.IsEmpty ? Appearance.TreeLine.BackColor : SystemColors.GrayText;
            if (!glyph.IsEmpty && node.HasChildren)
            {
                using (var pen = new Pen(lineColor))
                {
                    e.Graphics.FillRectangle(SystemBrushes.Window, glyph);
                    e.Graphics.DrawRectangle(pen, glyph);
                    int my = glyph.Top + glyph.Height / 2, mx = glyph.Left + glyph.Width / 2;
                    e.Graphics.DrawLine(pen, glyph.Left + 2, my, glyph.Right - 2, my);
                    if (!node.Expanded) e.Graphics.DrawLine(pen, mx, glyph.Top + 2, mx, glyph.Bottom - 2);
                }
            }
            // Only the select image from SelectImageList is drawn in this stub; a node's
            // StateImageIndex is stored by AppendNode but never painted. DevExpress draws state
            // images from its StateImageList next to the select image.
            if (!imageBox.IsEmpty)
            {
                int index = node.Focused ? node.SelectImageIndex : node.ImageIndex;
                if (index < 0) index = node.ImageIndex >= 0 ? node.ImageIndex : node.SelectImageIndex;
                var args = new CustomDrawNodeImagesEventArgs(node, index);
                CustomDrawNodeImages?.Invoke(this, args);
                if (args.SelectImageIndex == index)
                {
                    index = node.Focused ? node.SelectImageIndex : node.ImageIndex;
                    if (index < 0) index = node.ImageIndex >= 0 ? node.ImageIndex : node.SelectImageIndex;
                }
                else index = args.SelectImageIndex;
                var img = ImageAt(SelectImageList, index);
                if (img != null) e.Graphics.DrawImage(img, imageBox);
            }
            var text = Convert.ToString(e.FormattedValue);
            var textRect = new Rectangle(textLeft, e.CellBounds.Top, Math.Max(0, e.CellBounds.Right - textLeft), e.CellBounds.Height);
            var color = selected ? e.CellStyle.SelectionForeColor : e.CellStyle.ForeColor;
            TextRenderer.DrawText(e.Graphics, text, e.CellStyle.Font ?? Font, textRect, color, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix);
            e.Handled = true;
        }

        public TreeListHitInfo CalcHitInfo(Point pt)
        {
            var info = new TreeListHitInfo();
            var ht = HitTest(pt.X, pt.Y);
            if (ht.Type == DataGridViewHitTestType.ColumnHeader) { info.Column = ColumnOf(ht.ColumnIndex); info.HitInfoType = HitInfoType.Column; return info; }
            if (ht.Type == DataGridViewHitTestType.RowHeader && ht.RowIndex >= 0 && ht.RowIndex < shown.Count) { info.Node = shown[ht.RowIndex]; info.HitInfoType = HitInfoType.RowIndicator; return info; }
            if (ht.Type != DataGridViewHitTestType.Cell || ht.RowIndex < 0 || ht.RowIndex >= shown.Count) { info.HitInfoType = HitInfoType.Empty; return info; }
            info.Node = shown[ht.RowIndex];
            info.Column = ColumnOf(ht.ColumnIndex);
            info.HitInfoType = HitInfoType.Cell;
            if (info.Column == TreeColumn)
            {
                TreeCellBounds(ht.RowIndex, out int textLeft, out var glyph, out var image);
                if (!glyph.IsEmpty && pt.X < glyph.Right + 2 && pt.X >= glyph.Left - TreeLevelWidth / 2) info.HitInfoType = info.Node.HasChildren ? HitInfoType.Button : HitInfoType.Empty;
                else if (!image.IsEmpty && pt.X >= image.Left && pt.X < image.Right) info.HitInfoType = HitInfoType.SelectImage;
                else if (pt.X < textLeft) info.HitInfoType = HitInfoType.Empty;
            }
            return info;
        }

        bool glyphClicked;

        protected override void OnMouseDown(MouseEventArgs e)
        {
            var hit = CalcHitInfo(e.Location);
            glyphClicked = e.Button == MouseButtons.Left && hit.HitInfoType == HitInfoType.Button;
            if (glyphClicked)
            {
                hit.Node.Expanded = !hit.Node.Expanded;
                return;
            }
            base.OnMouseDown(e);
        }

        /// <summary>A click on a cell text opens its editor (in an editable tree).</summary>
        protected override void OnCellClick(DataGridViewCellEventArgs e)
        {
            base.OnCellClick(e);
            if (glyphClicked || e.RowIndex < 0 || e.ColumnIndex < 0 || IsCurrentCellInEditMode) return;
            if (CurrentCell != null && CurrentCell.RowIndex == e.RowIndex && CurrentCell.ColumnIndex == e.ColumnIndex) BeginEdit(false);
        }

        protected override void OnMouseDoubleClick(MouseEventArgs e)
        {
            base.OnMouseDoubleClick(e);
            var hit = CalcHitInfo(e.Location);
            if (e.Button == MouseButtons.Left && hit.Node != null && hit.Node.HasChildren && (ReadOnly || hit.Column == TreeColumn)) hit.Node.Expanded = !hit.Node.Expanded;
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            var node = FocusedNode;
            if (node != null && !IsCurrentCellInEditMode)
            {
                if ((e.KeyCode == Keys.Right || e.KeyCode == Keys.Add) && node.HasChildren && !node.Expanded) { node.Expanded = true; e.Handled = true; return; }
                if ((e.KeyCode == Keys.Left || e.KeyCode == Keys.Subtract) && node.Expanded) { node.Expanded = false; e.Handled = true; return; }
                if (e.KeyCode == Keys.Left && node.ParentNode != null) { SetFocusedNode(node.ParentNode); e.Handled = true; return; }
            }
            base.OnKeyDown(e);
        }

        protected override void OnEditingControlShowing(DataGridViewEditingControlShowingEventArgs e)
        {
            base.OnEditingControlShowing(e);
            e.Control.KeyPress -= EditorKeyPressRelay;
            e.Control.KeyPress += EditorKeyPressRelay;
        }

        void EditorKeyPressRelay(object sender, KeyPressEventArgs e) => EditorKeyPress?.Invoke(sender, e);

        protected override void OnDataError(bool displayErrorDialogIfNoHandler, DataGridViewDataErrorEventArgs e)
        {
            // Grid data errors are swallowed here without a dialog or exception. This comes from
            // the DataGridView base; DevExpress has no such event and reports invalid cell values
            // through its own editor validation.
            e.ThrowException = false;
            e.Cancel = true;
            base.OnDataError(false, e);
        }
        #endregion

        #region editing
        /// <summary>The editor open in the focused cell, or null.</summary>
        public BaseEdit ActiveEditor => EditingControl as BaseEdit;

        /// <summary>Stores the open editor's value in the focused node.</summary>
        public void EndCurrentEdit() { if (IsCurrentCellInEditMode) EndEdit(); }

        #endregion
    }

    /// <summary>Orders cell values: numbers by size, other values as text, empty values first.</summary>
    internal sealed class NodeValueComparer : IComparer<object>
    {
        internal static readonly NodeValueComparer Instance = new NodeValueComparer();
        public int Compare(object a, object b)
        {
            if (a is DBNull) a = null;
            if (b is DBNull) b = null;
            if (a == null || b == null) return a == null ? (b == null ? 0 : -1) : 1;
            if (double.TryParse(Convert.ToString(a), out var x) && double.TryParse(Convert.ToString(b), out var y)) return x.CompareTo(y);
            return string.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture);
        }
    }

    /// <summary>The DataGridView column that shows a tree list column.</summary>
    public partial class TreeListEditColumn : DataGridViewColumn
    {
        public TreeListEditColumn() : base(new TreeListEditCell()) { }
        public TreeListEditColumn(TreeListColumn column) : this() { Column = column; }
        public TreeListColumn Column { get; private set; }

        public override object Clone()
        {
            var c = (TreeListEditColumn)base.Clone();
            c.Column = Column;
            return c;
        }
    }

    /// <summary>A text cell that edits with the editor its column's ColumnEdit names.</summary>
    public partial class TreeListEditCell : DataGridViewTextBoxCell
    {
        RepositoryItem Editor => (OwningColumn as TreeListEditColumn)?.Column?.ColumnEdit;

        public override Type EditType => DevExpress.XtraGrid.GridEditors.EditorType(Editor);

        public override void InitializeEditingControl(int rowIndex, object initialFormattedValue, DataGridViewCellStyle dataGridViewCellStyle)
        {
            if (!DevExpress.XtraGrid.GridEditors.OnMono) base.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle);
            DevExpress.XtraGrid.GridEditors.Prepare(DataGridView.EditingControl, Editor, initialFormattedValue);
        }

        public override void PositionEditingControl(bool setLocation, bool setSize, System.Drawing.Rectangle cellBounds, System.Drawing.Rectangle cellClip, DataGridViewCellStyle cellStyle,
            bool singleVerticalBorderAdded, bool singleHorizontalBorderAdded, bool isFirstDisplayedColumn, bool isFirstDisplayedRow)
        {
            if (DevExpress.XtraGrid.GridEditors.OnMono) DevExpress.XtraGrid.GridEditors.Position(DataGridView?.EditingControl, setLocation, setSize, cellBounds);
            else base.PositionEditingControl(setLocation, setSize, cellBounds, cellClip, cellStyle, singleVerticalBorderAdded, singleHorizontalBorderAdded, isFirstDisplayedColumn, isFirstDisplayedRow);
        }
    }
}
