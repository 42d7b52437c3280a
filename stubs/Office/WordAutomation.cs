// Stand-in for Word automation (ProgIds "Word.Application" and "Word.Document", made by VB's
// CreateObject): the late-bound members the code calls on the application, its documents, the
// selection, tables, fonts and pictures, over the document store of WordModel.cs. Documents are
// saved for real (.docx through DocumentFormat.OpenXml, RTF otherwise); showing Word
// (Visible = True) opens a plain window with the active document.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace WordAutomation
{
    [ProgId("Word.Application")]
    public class Application
    {
        internal static List<object> ClipBlocks = new List<object>();
        internal static string ClipRtf;
        private Form window;
        private bool visible;

        public Application()
        {
            Documents = new Documents(this);
            Selection = new Selection(this);
            WordBasic = new WordBasic(this);
        }

        public Documents Documents { get; }
        public Selection Selection { get; }
        public WordBasic WordBasic { get; }
        public Document ActiveDocument { get; internal set; }
        /// <summary>
        /// Fixed here; Word reports the version installed.
        /// </summary>
        public string Version { get { return "16.0"; } }
        public string Name { get { return "Microsoft Word"; } }

        public object Visible
        {
            get { return visible; }
            set { visible = Convert.ToBoolean(value); if (visible) ShowWindow(); else if (window != null) window.Hide(); }
        }

        public void Activate() { if (window != null) window.Activate(); }

        public void Quit(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null)
        {
            // Each document gets SaveChanges as passed. When it is left out, unsaved changes are
            // dropped without the prompt Word gives by default.
            foreach (Document d in Documents.All()) d.Close(SaveChanges);
            if (window != null) { window.Close(); window = null; }
        }

        internal void Activated(Document d)
        {
            ActiveDocument = d;
            Selection.Reset(d);
            if (visible) ShowWindow();
        }

        /// <summary>Shows the active document in a plain read-only window.</summary>
        private void ShowWindow()
        {
            if (window == null || window.IsDisposed)
            {
                window = new Form { Width = 800, Height = 600 };
                window.Controls.Add(new RichTextBox { Dock = DockStyle.Fill, ReadOnly = true });
            }
            var box = (RichTextBox)window.Controls[0];
            Document d = ActiveDocument;
            window.Text = d == null ? Name : d.Name + " - " + Name;
            box.Rtf = d == null ? new DocBody().WriteRtf() : d.Rtf();
            window.Show();
        }
    }

    public class WordBasic
    {
        private readonly Application app;
        internal WordBasic(Application app) { this.app = app; }
        public void FileNew() { app.Documents.Add(); }
    }

    public class Documents
    {
        private readonly Application app;
        private readonly List<Document> docs = new List<Document>();

        internal Documents(Application app) { this.app = app; }

        public int Count { get { return docs.Count; } }
        /// <summary>
        /// Only a number works here; Word also takes a document's name.
        /// </summary>
        public Document Item(object index) { return docs[Convert.ToInt32(index) - 1]; }

        public Document Add(object Template = null, object NewTemplate = null, object DocumentType = null, object Visible = null)
        {
            // The template arguments are ignored: the document starts empty, not from a template
            // as in Word.
            return Attach(new Document(app, new DocBody(), null));
        }

        public Document Open(object FileName, object ConfirmConversions = null, object ReadOnly = null, object AddToRecentFiles = null,
            object PasswordDocument = null, object PasswordTemplate = null, object Revert = null, object WritePasswordDocument = null,
            object WritePasswordTemplate = null, object Format = null, object Encoding = null, object Visible = null)
        {
            // Only .docx and RTF files open here, while Word also reads binary .doc files. Most
            // arguments are ignored, and ReadOnly only stops Close from saving.
            string path = Document.Local(Convert.ToString(FileName));
            var body = new DocBody { Blocks = DocBody.Read(path) };
            var d = new Document(app, body, path) { ReadOnly = ReadOnly != null && Convert.ToBoolean(ReadOnly) };
            if (!path.EndsWith(".dot", StringComparison.OrdinalIgnoreCase) && IsRtf(path)) d.SourceRtf = File.ReadAllText(path, System.Text.Encoding.ASCII);
            return Attach(d);
        }

        internal Document Attach(Document d)
        {
            docs.Add(d);
            app.Activated(d);
            return d;
        }

        internal void Remove(Document d)
        {
            docs.Remove(d);
            if (app.ActiveDocument == d) app.Activated(docs.Count > 0 ? docs[docs.Count - 1] : null);
        }

        internal List<Document> All() { return new List<Document>(docs); }

        private static bool IsRtf(string path)
        {
            byte[] head = new byte[5];
            using (var f = File.OpenRead(path)) f.Read(head, 0, 5);
            return System.Text.Encoding.ASCII.GetString(head) == "{\\rtf";
        }
    }

    [ProgId("Word.Document")]
    public class Document
    {
        internal DocBody Body;
        internal string Path;
        internal bool ReadOnly;
        /// <summary>The RTF a document was opened from, kept until it is changed.</summary>
        internal string SourceRtf;

        /// <summary>A new document in a new application, as CreateObject("Word.Document") gives.</summary>
        public Document()
        {
            Body = new DocBody();
            Application = new Application();
            Application.Documents.Attach(this);
        }

        internal Document(Application app, DocBody body, string path)
        {
            Application = app;
            Body = body;
            Path = path;
        }

        public Application Application { get; }
        public string Name { get { return Path == null ? "Document" : System.IO.Path.GetFileName(Path); } }
        public Tables Tables { get { return new Tables(this, null); } }
        public TablesOfContents TablesOfContents { get { return new TablesOfContents(this); } }
        public Bookmarks Bookmarks { get { return new Bookmarks(this); } }

        /// <summary>
        /// Any name gives a style here, where Word fails on a style the document lacks.
        /// </summary>
        public Style Styles(object name) { return new Style(Convert.ToString(name)); }

        public void Select()
        {
            Application.Activated(this);
            Application.Selection.WholeStory();
        }

        /// <summary>FileFormat 6 (or a .rtf/.doc name) writes RTF; 12/16 (or a .docx name) a .docx.</summary>
        public void SaveAs(object FileName = null, object FileFormat = null, object LockComments = null, object Password = null,
            object AddToRecentFiles = null, object WritePassword = null, object ReadOnlyRecommended = null)
        {
            string path = FileName == null ? Path : Local(Convert.ToString(FileName));
            int format = FileFormat == null ? -1 : Convert.ToInt32(FileFormat);
            // Any other format number, including 0 which Word writes as a binary .doc, is saved as
            // RTF here. The other arguments, passwords among them, are ignored.
            bool docx = format == 12 || format == 16 || (format == -1 && path.EndsWith(".docx", StringComparison.OrdinalIgnoreCase));
            if (docx) Body.WriteDocx(path);
            else File.WriteAllText(path, Rtf(), System.Text.Encoding.ASCII);
            Path = path;
            ReadOnly = false;
        }

        public void Close(object SaveChanges = null, object OriginalFormat = null, object RouteDocument = null)
        {
            // Only wdSaveChanges (-1) saves, and only to a known path not opened read-only. A new
            // document is closed unsaved, where Word would ask for a file name.
            if (SaveChanges != null && Convert.ToInt32(SaveChanges) == -1 && Path != null && !ReadOnly) SaveAs(Path);
            Application.Documents.Remove(this);
        }

        internal string Rtf() { return SourceRtf ?? Body.WriteRtf(); }

        internal static string Local(string path) { return path.Replace('\\', System.IO.Path.DirectorySeparatorChar); }

        internal IEnumerable<Para> AllParas()
        {
            foreach (object b in Body.Blocks)
            {
                if (b is Para) yield return (Para)b;
                else foreach (List<TableCellData> row in ((TableData)b).Rows) foreach (TableCellData c in row) yield return c.Para;
            }
        }
    }

    public class Bookmarks
    {
        private readonly Document doc;
        internal Bookmarks(Document doc) { this.doc = doc; }

        public bool Exists(string Name)
        {
            foreach (Para p in doc.AllParas()) if (p.Bookmarks.ContainsKey(Name)) return true;
            return false;
        }
    }

    public class Style
    {
        internal Style(string name) { NameLocal = name; }
        public string NameLocal { get; }

        /// <summary>Heading level of a style name or built-in style number; 0 for the normal style.</summary>
        internal static int Level(object style)
        {
            if (style is Style) style = ((Style)style).NameLocal;
            string s = style as string;
            if (s == null)
            {
                int n = Convert.ToInt32(style);
                // Built-in heading numbers -2 to -4 map to levels 1 to 3 (-3 gives 2). Word has
                // heading styles down to level 9, which give 0 here.
                return n <= -2 && n >= -4 ? -1 - n : 0;
            }
            s = s.Trim();
            for (int i = 1; i <= 3; i++)
                if (s == "标题 " + i || s.Equals("Heading " + i, StringComparison.OrdinalIgnoreCase)) return i;
            return 0;
        }
    }

    /// <summary>Where an insertion was when Range was read.</summary>
    public class Range
    {
        internal readonly Para Para;
        internal readonly int Offset;
        internal Range(Para para, int offset) { Para = para; Offset = offset; }
    }

    [DefaultMember("Item")]
    public class Tables
    {
        private readonly Document doc;
        private readonly TableData only;

        internal Tables(Document doc, TableData only) { this.doc = doc; this.only = only; }

        public int Count { get { return List().Count; } }
        public Table Item(object index) { return new Table(doc, List()[Convert.ToInt32(index) - 1]); }

        /// <summary>Inserts a table at the range; the selection goes to its first cell.</summary>
        public Table Add(object Range, object NumRows, object NumColumns, object DefaultTableBehavior = null, object AutoFitBehavior = null)
        {
            var t = new TableData(Convert.ToInt32(NumRows), Convert.ToInt32(NumColumns));
            var r = Range as Range;
            doc.Application.Selection.InsertBlocks(new List<object> { t }, r);
            doc.Application.Selection.SelectCell(t, 0, 0);
            return new Table(doc, t);
        }

        private List<TableData> List()
        {
            var list = new List<TableData>();
            if (only != null) list.Add(only);
            else foreach (object b in doc.Body.Blocks) if (b is TableData) list.Add((TableData)b);
            return list;
        }
    }

    public class Table
    {
        private readonly Document doc;
        internal readonly TableData Data;

        internal Table(Document doc, TableData data) { this.doc = doc; Data = data; }

        public Rows Rows { get { return new Rows(Data); } }
        public Columns Columns { get { return new Columns(Data); } }
        public Borders Borders { get { return new Borders(Data); } }

        public Cell Cell(object Row, object Column) { return new Cell(doc, Data, Convert.ToInt32(Row) - 1, Convert.ToInt32(Column) - 1); }

        /// <summary>The column widths are kept as set (fixed), whatever the behaviour asked.</summary>
        public void AutoFitBehavior(object Behavior) { }

        public void Select() { doc.Application.Selection.SelectCell(Data, 0, 0); }
    }

    public class Rows
    {
        private readonly TableData t;
        internal Rows(TableData t) { this.t = t; }
        public int Alignment { get { return t.RowAlignment; } set { t.RowAlignment = value; } }
        public bool AllowBreakAcrossPages { get { return t.AllowBreakAcrossPages; } set { t.AllowBreakAcrossPages = value; } }
    }

    [DefaultMember("Item")]
    public class Columns
    {
        private readonly TableData t;
        internal Columns(TableData t) { this.t = t; }
        public Column Item(object index) { return new Column(t, Convert.ToInt32(index) - 1); }
    }

    public class Column
    {
        private readonly TableData t;
        private readonly int index;
        internal Column(TableData t, int index)
        {
            if (index < 0 || index >= t.Widths.Count) throw new ArgumentOutOfRangeException("index", "The table has no such column.");
            this.t = t; this.index = index;
        }
        public float Width { get { return t.Widths[index]; } set { t.Widths[index] = value; } }
    }

    /// <summary>Line styles: 0 none, otherwise a single line (widths are not told apart).</summary>
    public class Borders
    {
        private readonly TableData t;
        internal Borders(TableData t) { this.t = t; }
        public int InsideLineStyle { get { return t.BorderStyle; } set { t.BorderStyle = value; } }
        /// <summary>
        /// Inside and outside borders share one style, so setting either sets both; Word keeps them
        /// apart.
        /// </summary>
        public int OutsideLineStyle { get { return t.BorderStyle; } set { t.BorderStyle = value; } }
        public int InsideLineWidth { get; set; }
        public int OutsideLineWidth { get; set; }
    }

    public class Cell
    {
        private readonly Document doc;
        private readonly TableData t;
        private readonly int row, col;

        internal Cell(Document doc, TableData t, int row, int col)
        {
            if (row < 0 || row >= t.Rows.Count || col < 0 || col >= t.Rows[row].Count) throw new ArgumentOutOfRangeException("row", "The table has no such cell.");
            this.doc = doc; this.t = t; this.row = row; this.col = col;
        }

        public void Select() { doc.Application.Selection.SelectCell(t, row, col); }

        /// <summary>Merges the cells from this one down to MergeTo in the same column (texts joined).</summary>
        public void Merge(Cell MergeTo)
        {
            if (MergeTo.col != col) throw new NotSupportedException("Only cells of one column are merged here.");
            int last = MergeTo.row;
            TableCellData first = t.Rows[row][col];
            first.VMerge = last > row ? 1 : 0;
            for (int r = row + 1; r <= last; r++)
            {
                TableCellData c = t.Rows[r][col];
                if (c.Para.Length > 0)
                {
                    if (first.Para.Length > 0) first.Para.Runs.Add(new Run { Text = "\n", Format = new RunFormat() });
                    first.Para.Runs.AddRange(c.Para.Runs);
                }
                c.Para = new Para();
                c.VMerge = 2;
            }
        }
    }

    public class Cells
    {
        public int VerticalAlignment { get; set; }

        /// <summary>Cells are not split here: the table keeps its grid.</summary>
        public void Split(object NumRows = null, object NumColumns = null, object MergeBeforeSplit = null) { }
    }

    [DefaultMember("Item")]
    public class TablesOfContents
    {
        private readonly Document doc;
        internal TablesOfContents(Document doc) { this.doc = doc; }

        public int Format { get; set; }

        public TableOfContents Item(object index)
        {
            int i = Convert.ToInt32(index), n = 0;
            foreach (object b in doc.Body.Blocks) if (b is Para && ((Para)b).Toc && ++n == i) return new TableOfContents();
            throw new ArgumentOutOfRangeException("index", "The document has no such table of contents.");
        }

        /// <summary>Inserts a table of contents (the headings, as a TOC field in .docx) at the range.</summary>
        public TableOfContents Add(object Range, object UseHeadingStyles = null, object UpperHeadingLevel = null, object LowerHeadingLevel = null,
            object UseFields = null, object TableID = null, object RightAlignPageNumbers = null, object IncludePageNumbers = null,
            object AddedStyles = null, object UseHyperlinks = null, object HidePageNumbersInWeb = null, object UseOutlineLevels = null)
        {
            // The arguments after Range, the heading levels among them, are ignored here, unlike
            // in Word.
            doc.Application.Selection.InsertBlocks(new List<object> { new Para { Toc = true } }, Range as Range);
            return new TableOfContents();
        }
    }

    /// <summary>The table of contents lists the headings whenever the document is written.</summary>
    public class TableOfContents
    {
        public int TabLeader { get; set; }
        public void Update() { }
    }

    public class InlineShapes
    {
        private readonly Selection sel;
        internal InlineShapes(Selection sel) { this.sel = sel; }

        public InlineShape AddPicture(object FileName, object LinkToFile = null, object SaveWithDocument = null, object Range = null)
        {
            // LinkToFile, SaveWithDocument and Range are ignored: the picture goes in at the
            // selection with its bytes kept, whereas Word inserts at a given range.
            string path = Document.Local(Convert.ToString(FileName));
            byte[] data = File.ReadAllBytes(path);
            float w = 300, h = 200;
            // A file that System.Drawing can't read still goes in, at 300 by 200 points, where
            // Word rejects a file it can't read as a picture.
            try
            {
                using (var img = Image.FromStream(new MemoryStream(data)))
                {
                    w = img.Width * 72f / (img.HorizontalResolution > 0 ? img.HorizontalResolution : 96f);
                    h = img.Height * 72f / (img.VerticalResolution > 0 ? img.VerticalResolution : 96f);
                }
            }
            catch (ArgumentException) { }
            var run = new Run { Picture = data, PictureKind = System.IO.Path.GetExtension(path).TrimStart('.').ToLowerInvariant(), Width = w, Height = h, Format = new RunFormat() };
            sel.InsertRun(run);
            return new InlineShape(run);
        }
    }

    public class InlineShape
    {
        private readonly Run run;
        internal InlineShape(Run run) { this.run = run; }
        public float Width { get { return run.Width; } set { run.Width = value; } }
        public float Height { get { return run.Height; } set { run.Height = value; } }
    }

    public class ParagraphFormat
    {
        private readonly Selection sel;
        internal ParagraphFormat(Selection sel) { this.sel = sel; }
        public int Alignment { get { return sel.CurrentPara().Align; } set { sel.CurrentPara().Align = value; } }
    }

    /// <summary>The character format of what is typed next.</summary>
    public class Font
    {
        private readonly Selection sel;
        internal Font(Selection sel) { this.sel = sel; }
        private RunFormat F { get { return sel.Format; } }

        /// <summary>
        /// NameAscii and NameOther read and set the same font as Name here, where Word keeps them
        /// separate.
        /// </summary>
        public string Name { get { return F.Font; } set { F.Font = value; } }
        public string NameAscii { get { return F.Font; } set { F.Font = value; } }
        public string NameOther { get { return F.Font; } set { F.Font = value; } }
        public string NameFarEast { get { return F.FontFarEast; } set { F.FontFarEast = value; } }
        public float Size { get { return F.Size; } set { F.Size = value; } }
        public object Bold { get { return F.Bold; } set { F.Bold = Convert.ToBoolean(value); } }
        public object Italic { get { return F.Italic; } set { F.Italic = Convert.ToBoolean(value); } }
        /// <summary>
        /// Every underline style other than 0 is kept as a single underline; Word keeps the style
        /// asked for.
        /// </summary>
        public object Underline { get { return F.Underline ? 1 : 0; } set { F.Underline = value != null && Convert.ToInt32(value) != 0; } }
        public object Superscript { get { return F.Superscript; } set { F.Superscript = Convert.ToBoolean(value); if (F.Superscript) F.Subscript = false; } }
        public object Subscript { get { return F.Subscript; } set { F.Subscript = Convert.ToBoolean(value); if (F.Subscript) F.Superscript = false; } }
        public int Color { get { return F.Color; } set { F.Color = value; } }

        // Kept as set; the documents written here don't carry these effects.
        public object StrikeThrough { get; set; }
        public object DoubleStrikeThrough { get; set; }
        public object Outline { get; set; }
        public object Emboss { get; set; }
        public object Shadow { get; set; }
        public object Hidden { get; set; }
        public object SmallCaps { get; set; }
        public object AllCaps { get; set; }
        public object Engrave { get; set; }
        public object Spacing { get; set; }
        public object Scaling { get; set; }
        public object Position { get; set; }
        public object Kerning { get; set; }
        public object Animation { get; set; }
        public object DisableCharacterSpaceGrid { get; set; }
        public object EmphasisMark { get; set; }
    }
}
