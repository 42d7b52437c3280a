// Stand-in for DevExpress DevExpress.XtraGrid: summary items and style format conditions of grid views.
using System;
using System.Collections.ObjectModel;
using DevExpress.Utils;
using DevExpress.XtraGrid.Columns;

namespace DevExpress.XtraGrid
{
    /// <summary>A total over a field (Sum, Count, ...) that the view is set to show.</summary>
    public partial class GridSummaryItem
    {
        public GridSummaryItem() { }
        public GridSummaryItem(DevExpress.Data.SummaryItemType summaryType, string fieldName, string displayFormat)
        {
            SummaryType = summaryType;
            FieldName = fieldName;
            DisplayFormat = displayFormat;
        }
        public DevExpress.Data.SummaryItemType SummaryType { get; set; }
        public string FieldName { get; set; }
        public string DisplayFormat { get; set; }
    }

    public partial class GridColumnSummaryItem : GridSummaryItem
    {
        public GridColumnSummaryItem() { }
        public GridColumnSummaryItem(DevExpress.Data.SummaryItemType summaryType, string fieldName, string displayFormat)
            : base(summaryType, fieldName, displayFormat) { }
    }

    public partial class GridGroupSummaryItem : GridSummaryItem
    {
        public GridGroupSummaryItem() { }
        public GridGroupSummaryItem(DevExpress.Data.SummaryItemType summaryType, string fieldName, GridColumn showInGroupColumnFooter, string displayFormat)
            : base(summaryType, fieldName, displayFormat) { ShowInGroupColumnFooter = showInGroupColumnFooter; }
        public GridColumn ShowInGroupColumnFooter { get; set; }
    }

    public partial class GridSummaryItemCollection : Collection<GridSummaryItem>
    {
        public void AddRange(GridSummaryItem[] items) { foreach (var i in items) Add(i); }
    }

    public partial class GridColumnSummaryItemCollection : GridSummaryItemCollection { }
    public partial class GridGroupSummaryItemCollection : GridSummaryItemCollection { }

    public enum FormatConditionEnum { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }

    /// <summary>Paints the cells of a column whose value meets the condition with its Appearance.</summary>
    public partial class StyleFormatCondition
    {
        public StyleFormatCondition() { }
        public StyleFormatCondition(FormatConditionEnum condition, GridColumn column, object tag, object value1)
        {
            Condition = condition;
            Column = column;
            Tag = tag;
            Value1 = value1;
        }
        public FormatConditionEnum Condition { get; set; }
        public GridColumn Column { get; set; }
        public object Tag { get; set; }
        public object Value1 { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();

        /// <summary>True when the value meets the condition.</summary>
        public bool Matches(object value) => FormatConditionMatch.Matches(Condition, value, Value1);
    }

    public partial class StyleFormatConditionCollection : Collection<StyleFormatCondition>
    {
        public void AddRange(StyleFormatCondition[] items) { foreach (var i in items) Add(i); }
    }

    /// <summary>Compares a cell value with a condition's values: as numbers when both read as numbers, else as text.</summary>
    internal static class FormatConditionMatch
    {
        internal static bool Matches(FormatConditionEnum condition, object value, object value1)
        {
            switch (condition)
            {
                case FormatConditionEnum.Equal: return Compare(value, value1) == 0;
                case FormatConditionEnum.NotEqual: return Compare(value, value1) != 0;
                case FormatConditionEnum.Less: return Compare(value, value1) < 0;
                case FormatConditionEnum.Greater: return Compare(value, value1) > 0;
                case FormatConditionEnum.LessOrEqual: return Compare(value, value1) <= 0;
                case FormatConditionEnum.GreaterOrEqual: return Compare(value, value1) >= 0;
                // Between, NotBetween and Expression never match in this stub, unlike DevExpress,
                // which tests Between and NotBetween against Value1 and Value2 and Expression
                // against its criteria.
                default: return false;
            }
        }

        static int Compare(object a, object b)
        {
            if (a is DBNull) a = null;
            if (b is DBNull) b = null;
            if (a == null || b == null) return a == null && b == null ? 0 : (a == null ? -1 : 1);
            // Both values are turned into text first and compared as doubles when both parse, else
            // in ordinal text order; DevExpress compares the values by their own types instead.
            if (double.TryParse(Convert.ToString(a), out var x) && double.TryParse(Convert.ToString(b), out var y)) return x.CompareTo(y);
            return string.CompareOrdinal(Convert.ToString(a), Convert.ToString(b));
        }
    }
}
