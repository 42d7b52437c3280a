// Stand-in for DevExpress DevExpress.Data: enums the grid's sort and summary settings use.
namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
}
