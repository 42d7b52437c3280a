// Stand-in for the enumerations and small settings classes of TX Text Control (namespace TXTextControl)
// that the VB parts 002, 005 and 009 use. Values are this stand-in's own; code uses them by name or
// through CType of a number, which only has to round-trip.
using System;

namespace TXTextControl
{
    /// <summary>File formats for Load/Save by file name or dialog. The control's own formats
    /// (InternalFormat, InternalUnicodeFormat) are kept as RTF by this stand-in.</summary>
    [Flags]
    public enum StreamType
    {
        PlainAnsiText = 1, HTMLFormat = 2, RichTextFormat = 4, PlainText = 8, CascadingStyleSheet = 16,
        InternalFormat = 32, InternalUnicodeFormat = 64, MSWord = 128, WordprocessingML = 256,
        XMLFormat = 512, AdobePDF = 1024, AdobePDFA = 2048, SpreadsheetML = 4096,
        AllFormats = 8191
    }

    /// <summary>Formats for Load/Save from and to a byte array; the internal formats are RTF here.</summary>
    public enum BinaryStreamType { InternalFormat = 1, InternalUnicodeFormat = 2, RichTextFormat = 3, MSWord = 4, WordprocessingML = 5 }

    /// <summary>Paragraph alignment. 0 (not set) is taken as Left.</summary>
    public enum HorizontalAlignment { Left = 1, Right = 2, Center = 3, Justify = 4 }

    public enum ViewMode { Normal = 0, PageView = 2, SimpleControl = 4, FloatingText = 8, PrintLayout = 16, PageWidth = 512 }
    public enum EditMode { Edit = 0, ReadAndSelect = 1, ReadOnly = 2, UsePassword = 3 }
    public enum BorderStyle { None = 0, FixedSingle = 1, Fixed3D = 2 }
    public enum RulerBarAlignment { top = 0, left = 1, bottom = 2, right = 3 }
    public enum HeaderFooterType { Header = 1, Footer = 2, FirstPageHeader = 4, FirstPageFooter = 8 }
    public enum ImageSaveMode { Automatic = 0, SaveAsData = 1, SaveAsFileReference = 2 }
    public enum ImageInsertionMode { AsCharacter = 0, DisplaceText = 1, AboveTheText = 2, BelowTheText = 3 }

    /// <summary>Underline kinds. The code compares numbers; None, Single and Double are the ones it uses
    /// (20992, 16912, 4672 in 005).</summary>
    public enum FontUnderlineStyle { None = 20992, Single = 16912, Doubled = 4672 }

    /// <summary>Buttons of the ButtonBar; only their numbers are used.</summary>
    public enum Button { }

    [Flags] public enum AppendSettings { None = 0, StartWithNewParagraph = 8, StartWithNewSection = 16 }
    public enum CssSaveMode { None = 0, Inline = 1, CreateFile = 2, OverwriteFile = 3 }
    [Flags] public enum DocumentAccessPermissions { AllowAll = 255 }
    [Flags] public enum PDFImportSettings { LoadEmbeddedFonts = 1, GenerateLines = 2, GenerateParagraphs = 4, LoadImages = 8 }

    /// <summary>Settings and results of a Load.</summary>
    public class LoadSettings
    {
        public PDFImportSettings PDFImportSettings { get; set; }
        public string LoadedFile { get; set; } = "";
        public StreamType LoadedStreamType { get; set; }
        public string CssFileName { get; set; } = "";
    }

    /// <summary>Settings and results of a Save.</summary>
    public class SaveSettings
    {
        public string CssFileName { get; set; } = "";
        public CssSaveMode CssSaveMode { get; set; }
        public string SavedFile { get; set; } = "";
        public StreamType SavedStreamType { get; set; }
        public string UserPassword { get; set; } = "";
        public string MasterPassword { get; set; } = "";
        public DocumentAccessPermissions DocumentAccessPermissions { get; set; }
    }

    public class FontSettings
    {
        public bool EmbeddableFontsOnly { get; set; }
    }

    public class PageMargins
    {
        public double Left { get; set; } = 79;
        public double Right { get; set; } = 79;
        public double Top { get; set; } = 79;
        public double Bottom { get; set; } = 79;
    }

    public class HeaderFooterEventArgs : EventArgs
    {
        public HeaderFooterEventArgs(HeaderFooter hf) { HeaderFooter = hf; }
        public HeaderFooter HeaderFooter { get; }
    }

    /// <summary>A character position (0-based) to move the caret to.</summary>
    public class InputPosition
    {
        public InputPosition(int textPosition) { TextPosition = textPosition; }
        public int TextPosition { get; }
    }
}
