// Stand-in for Microsoft.Office.Interop.Word's enums that the code names.
namespace Microsoft.Office.Interop.Word
{
    public enum WdSaveOptions { wdPromptToSaveChanges = -2, wdSaveChanges = -1, wdDoNotSaveChanges = 0 }
    public enum WdOriginalFormat { wdWordDocument = 0, wdOriginalDocumentFormat = 1, wdPromptUser = 2 }
    public enum WdGoToItem { wdGoToBookmark = -1, wdGoToPage = 1 }
    /// <summary>
    /// Word's WdBuiltinStyle goes on to Heading 9.
    /// </summary>
    public enum WdBuiltinStyle { wdStyleNormal = -1, wdStyleHeading1 = -2, wdStyleHeading2 = -3, wdStyleHeading3 = -4 }
}
