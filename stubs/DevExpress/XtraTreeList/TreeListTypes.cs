// Stand-in for DevExpress DevExpress.XtraTreeList: tree list event arguments, hit information and option sets.
using System;
using System.Drawing;
using DevExpress.Utils;
using DevExpress.XtraTreeList.Columns;
using DevExpress.XtraTreeList.Nodes;

namespace DevExpress.XtraTreeList
{
    public partial class NodeEventArgs : EventArgs
    {
        public NodeEventArgs(TreeListNode node) { Node = node; }
        public TreeListNode Node { get; }
    }

    public delegate void NodeEventHandler(object sender, NodeEventArgs e);

    /// <summary>Raised before the focus moves from OldNode to Node.</summary>
    public partial class BeforeFocusNodeEventArgs : NodeEventArgs
    {
        /// <summary>
        /// A handler cannot cancel the focus move in this stub: unlike the DevExpress
        /// BeforeFocusNodeEventArgs, which has a CanFocus property that a handler can clear to keep
        /// the focus on OldNode, this class carries only OldNode and Node.
        /// </summary>
        public BeforeFocusNodeEventArgs(TreeListNode oldNode, TreeListNode node) : base(node) { OldNode = oldNode; }
        public TreeListNode OldNode { get; }
    }

    public delegate void BeforeFocusNodeEventHandler(object sender, BeforeFocusNodeEventArgs e);

    public partial class CellValueChangedEventArgs : NodeEventArgs
    {
        public CellValueChangedEventArgs(TreeListNode node, TreeListColumn column, object value) : base(node) { Column = column; Value = value; }
        public TreeListColumn Column { get; }
        public object Value { get; }
    }

    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);

    /// <summary>Raised before a node's image is drawn; the handler may change the node's image indexes.</summary>
    public partial class CustomDrawNodeImagesEventArgs : NodeEventArgs
    {
        public CustomDrawNodeImagesEventArgs(TreeListNode node, int selectImageIndex) : base(node) { SelectImageIndex = selectImageIndex; }
        /// <summary>The image drawn for the node; the node's own ImageIndex/SelectImageIndex, as the handler leaves them, are drawn when this is left unchanged.</summary>
        public int SelectImageIndex { get; set; }
    }

    public delegate void CustomDrawNodeImagesEventHandler(object sender, CustomDrawNodeImagesEventArgs e);

    public enum HitInfoType { None, Empty, Cell, Button, SelectImage, StateImage, Column, RowIndicator }

    /// <summary>What lies under a point of the tree list.</summary>
    public partial class TreeListHitInfo
    {
        public TreeListNode Node { get; internal set; }
        public TreeListColumn Column { get; internal set; }
        public HitInfoType HitInfoType { get; internal set; }
    }

    public enum FindMode { Default, Always, FindClick }

    public partial class TreeListOptionsView
    {
        bool showColumns = true, showIndicator = true, showHorzLines = true, showVertLines = true, autoWidth = true;
        internal event Action Changed;
        public bool ShowColumns { get => showColumns; set { showColumns = value; Changed?.Invoke(); } }
        public bool ShowIndicator { get => showIndicator; set { showIndicator = value; Changed?.Invoke(); } }
        public bool ShowHorzLines { get => showHorzLines; set { showHorzLines = value; Changed?.Invoke(); } }
        public bool ShowVertLines { get => showVertLines; set { showVertLines = value; Changed?.Invoke(); } }
        public bool AutoWidth { get => autoWidth; set { autoWidth = value; Changed?.Invoke(); } }
        public bool ShowRoot { get; set; } = true;
    }

    public partial class TreeListOptionsBehavior
    {
        bool editable = true;
        internal event Action Changed;
        public bool Editable { get => editable; set { editable = value; Changed?.Invoke(); } }
        public bool PopulateServiceColumns { get; set; }
    }

    /// <summary>The find box: when AlwaysVisible, a text box above the tree shows only the nodes whose text holds what is typed.</summary>
    public partial class TreeListOptionsFind
    {
        bool alwaysVisible;
        internal event Action Changed;
        public bool AlwaysVisible { get => alwaysVisible; set { alwaysVisible = value; Changed?.Invoke(); } }
        public bool ExpandNodesOnIncrementalSearch { get; set; }
        public int FindDelay { get; set; } = 1000;
        public FindMode FindMode { get; set; }
        public string FindNullPrompt { get; set; } = "";
        public bool ShowClearButton { get; set; } = true;
        public bool ShowCloseButton { get; set; } = true;
        public bool ShowFindButton { get; set; } = true;
    }

    public partial class TreeListOptionsDragAndDrop
    {
        public bool ExpandNodeOnDrag { get; set; } = true;
    }

    public partial class TreeListAppearanceCollection
    {
        public AppearanceObject Empty { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupButton { get; } = new AppearanceObject();
        public AppearanceObject GroupFooter { get; } = new AppearanceObject();
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject HideSelectionRow { get; } = new AppearanceObject();
        public AppearanceObject HorzLine { get; } = new AppearanceObject();
        public AppearanceObject Preview { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject TreeLine { get; } = new AppearanceObject();
        public AppearanceObject VertLine { get; } = new AppearanceObject();
    }
}

namespace DevExpress.XtraTreeList.StyleFormatConditions
{
    using System.Collections.ObjectModel;
    using DevExpress.XtraGrid;

    /// <summary>Paints the cells of a column whose value meets the condition with its Appearance.</summary>
    public partial class StyleFormatCondition
    {
        public StyleFormatCondition() { }
        public StyleFormatCondition(FormatConditionEnum condition, TreeListColumn column, object tag, object value1)
        {
            Condition = condition;
            Column = column;
            Tag = tag;
            Value1 = value1;
        }
        public FormatConditionEnum Condition { get; set; }
        public TreeListColumn Column { get; set; }
        public object Tag { get; set; }
        public object Value1 { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool Matches(object value) => FormatConditionMatch.Matches(Condition, value, Value1);
    }

    public partial class StyleFormatConditionCollection : Collection<StyleFormatCondition>
    {
        public void AddRange(StyleFormatCondition[] items) { foreach (var i in items) Add(i); }
    }
}
