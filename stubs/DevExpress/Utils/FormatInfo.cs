// Stand-in for DevExpress DevExpress.Utils: display/edit format settings of an editor.
namespace DevExpress.Utils
{
    public partial class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; }
    }
}
