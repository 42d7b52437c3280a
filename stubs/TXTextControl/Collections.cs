// Stand-in for TX Text Control's document objects (namespace TXTextControl): images, tables as text,
// sections with header and footer, text fields and links. They work on the document kept by
// the stand-in TextControl (TextControl.cs).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace TXTextControl
{
    /// <summary>A picture in the text, read from FileName when inserted and kept as PNG.</summary>
    public class Image
    {
        public string FileName { get; set; } = "";
        public ImageSaveMode SaveMode { get; set; }
        /// <summary>Scaling in percent.</summary>
        public int HorizontalScaling { get; set; } = 100;
        public int VerticalScaling { get; set; } = 100;
        public int ExportFilterIndex { get; set; }
        public int ExportCompressionQuality { get; set; }
        internal byte[] Png;
        internal Size Pixels;

        internal void ReadFile()
        {
            // Read through a managed stream: GDI+ under Mono takes no backslash path, File does (MONO_IOMAP).
            using (var bmp = new Bitmap(new MemoryStream(File.ReadAllBytes(FileName))))
            using (var ms = new MemoryStream())
            {
                Pixels = bmp.Size;
                bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
                Png = ms.ToArray();
            }
        }

        /// <summary>Picture size in twips (at 96 dpi), after scaling.</summary>
        internal Size Twips => new Size(Pixels.Width * 15 * HorizontalScaling / 100, Pixels.Height * 15 * VerticalScaling / 100);
    }

    public class ImageCollection : IEnumerable
    {
        private readonly TextControl _tx;
        internal ImageCollection(TextControl tx) { _tx = tx; }

        /// <summary>Inserts the image at textPosition (-1: the caret) as a character. Without a file
        /// name a dialog asks for one.</summary>
        public bool Add(Image image, int textPosition)
        {
            if (string.IsNullOrEmpty(image.FileName))
            {
                using (var dlg = new OpenFileDialog { Filter = "Images|*.bmp;*.png;*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.wmf;*.emf|*.*|*.*" })
                {
                    if (dlg.ShowDialog() != DialogResult.OK) return false;
                    image.FileName = dlg.FileName;
                }
            }
            image.ReadFile();
            int pos = textPosition < 0 ? _tx.CaretStart : textPosition;
            _tx.InsertAt(pos, textPosition < 0 ? _tx.CaretLength : 0, "\uFFFC", _tx.Pending, image);
            return true;
        }

        public bool Add(Image image, HorizontalAlignment alignment, int textPosition, ImageInsertionMode insertionMode)
        {
            var old = _tx.Pending.Alignment;
            _tx.Pending.Alignment = alignment;
            try { return Add(image, textPosition); }
            finally { _tx.Pending.Alignment = old; }
        }

        public IEnumerator GetEnumerator() =>
            _tx.Formats.Where(f => f.Image != null).Select(f => f.Image).Distinct().ToList().GetEnumerator();
    }

    public class TableCellFormat
    {
        public int LeftBorderWidth { get; set; }
        public int RightBorderWidth { get; set; }
        public int TopBorderWidth { get; set; }
        public int BottomBorderWidth { get; set; }
    }

    /// <summary>A table shown as text: a line per row, cells split by tabs.</summary>
    public class Table
    {
        internal readonly TextControl Tx;
        internal int Start;                 // 0-based position of the first cell
        internal readonly int[,] Len;       // length of each cell's text
        internal readonly int Rows, Cols;

        internal Table(TextControl tx, int id, int rows, int cols, int start)
        {
            Tx = tx; ID = id; Rows = rows; Cols = cols; Start = start; Len = new int[rows, cols];
            Cells = new TableCellCollection(this);
            Columns = new TableColumnCollection(this);
        }

        public int ID { get; }
        public TableCellCollection Cells { get; }
        public TableColumnCollection Columns { get; }

        /// <summary>Total length of the table's text, separators included.</summary>
        internal int Length
        {
            get { int n = 0; foreach (int l in Len) n += l + 1; return n; }
        }

        /// <summary>0-based start of a cell (row, col from 0).</summary>
        internal int CellStart(int r, int c)
        {
            int p = Start;
            for (int i = 0; i < r; i++) for (int j = 0; j < Cols; j++) p += Len[i, j] + 1;
            for (int j = 0; j < c; j++) p += Len[r, j] + 1;
            return p;
        }
    }

    public class TableCell
    {
        private readonly Table _t;
        private readonly int _r, _c;
        internal TableCell(Table t, int r, int c) { _t = t; _r = r; _c = c; }

        /// <summary>1-based position of the cell's first character.</summary>
        public int Start => _t.CellStart(_r, _c) + 1;
        public int Length => _t.Len[_r, _c];

        public TableCellFormat CellFormat
        {
            get => _t.Columns.Formats[_r, _c] ?? (_t.Columns.Formats[_r, _c] = new TableCellFormat());
            set => _t.Columns.Formats[_r, _c] = value;
        }

        public string Text
        {
            get => _t.Tx.Doc.ToString(_t.CellStart(_r, _c), Length);
            set
            {
                string v = TextControl.Normalize(value).Replace('\n', ' ').Replace('\t', ' ');
                // the caret stays where it was (after the table while a writer fills it)
                int caret = _t.Tx.CaretStart, start = _t.CellStart(_r, _c), old = Length;
                _t.Tx.InsertAt(start, old, v, _t.Tx.Pending);
                if (caret >= start + old) caret += v.Length - old;
                _t.Tx.SetCaret(caret, 0);
            }
        }
    }

    public class TableCellCollection
    {
        private readonly Table _t;
        internal TableCellCollection(Table t) { _t = t; }

        /// <summary>Row and column from 1.</summary>
        public TableCell GetItem(int row, int column)
        {
            if (row < 1 || row > _t.Rows || column < 1 || column > _t.Cols) return null;
            return new TableCell(_t, row - 1, column - 1);
        }
    }

    /// <summary>Width and position in twips.</summary>
    public class TableColumn
    {
        private readonly TableColumnCollection _cols;
        private readonly int _c;
        internal TableColumn(TableColumnCollection cols, int c) { _cols = cols; _c = c; }
        public int Width { get => _cols.Widths[_c]; set => _cols.Widths[_c] = Math.Max(1, value); }
        /// <summary>Left edge of the column, measured from the left margin.</summary>
        public int Position
        {
            get { int p = _cols.Left; for (int i = 0; i < _c; i++) p += _cols.Widths[i]; return p; }
            set { if (_c == 0) _cols.Left = value; else _cols.Widths[_c - 1] = Math.Max(1, value - Position + _cols.Widths[_c - 1]); }
        }
    }

    public class TableColumnCollection
    {
        internal readonly int[] Widths;
        internal int Left;
        internal readonly TableCellFormat[,] Formats;
        private readonly Table _t;

        internal TableColumnCollection(Table t)
        {
            _t = t;
            Widths = Enumerable.Repeat(9000 / Math.Max(1, t.Cols), t.Cols).ToArray();
            Formats = new TableCellFormat[t.Rows, t.Cols];
        }

        public TableColumn GetItem(int column) => column >= 1 && column <= _t.Cols ? new TableColumn(this, column - 1) : null;
    }

    public class TableCollection
    {
        private readonly TextControl _tx;
        internal readonly List<Table> Items = new List<Table>();
        internal TableCollection(TextControl tx) { _tx = tx; }

        /// <summary>Inserts an empty table with the given id at the caret, on lines of its own; the
        /// caret goes after the table.</summary>
        public bool Add(int rows, int columns, int id)
        {
            if (rows < 1 || columns < 1) return false;
            Items.RemoveAll(t => t.ID == id);
            int pos = _tx.CaretStart;
            if (pos > 0 && _tx.Doc[pos - 1] != '\n') { _tx.InsertAt(pos, 0, "\n", _tx.Pending); pos++; }
            var sb = new System.Text.StringBuilder();
            for (int r = 0; r < rows; r++) sb.Append(new string('\t', columns - 1)).Append('\n');
            var table = new Table(_tx, id, rows, columns, pos);
            _tx.InsertAt(pos, 0, sb.ToString(), _tx.Pending);
            table.Start = pos;
            Items.Add(table);
            _tx.SetCaret(pos + sb.Length, 0);
            return true;
        }

        public Table GetItem(int id) => Items.LastOrDefault(t => t.ID == id);

        /// <summary>Moves tables after an edit of [start, start+oldLen) that now holds newLen
        /// characters; an edit inside one cell changes that cell; an edit across cells drops the
        /// table (its text stays).</summary>
        internal void Shift(int start, int oldLen, int newLen)
        {
            int d = newLen - oldLen;
            foreach (var t in Items.ToList())
            {
                int end = t.Start + t.Length;
                if (start >= end || (start == end && oldLen == 0)) continue;
                if (start + oldLen <= t.Start && !(start == t.Start && oldLen == 0)) { t.Start += d; continue; }
                bool done = false;
                for (int r = 0; r < t.Rows && !done; r++)
                    for (int c = 0; c < t.Cols && !done; c++)
                    {
                        int cs = t.CellStart(r, c);
                        if (start >= cs && start + oldLen <= cs + t.Len[r, c]) { t.Len[r, c] += d; done = true; }
                    }
                if (!done && t.Length + t.Start > start) Items.Remove(t);
            }
        }
    }

    /// <summary>Header or footer: a text of its own, written into the RTF.</summary>
    public class HeaderFooter
    {
        internal readonly TextControl Body = new TextControl();
        internal HeaderFooter(HeaderFooterType type) { Type = type; }
        public HeaderFooterType Type { get; }
        public Selection Selection => Body.Selection;
    }

    public class HeaderFooterCollection
    {
        internal readonly List<HeaderFooter> Items = new List<HeaderFooter>();
        public bool Add(HeaderFooterType type)
        {
            if (GetItem(type) != null) return false;
            Items.Add(new HeaderFooter(type));
            return true;
        }
        public HeaderFooter GetItem(HeaderFooterType type) => Items.FirstOrDefault(h => h.Type == type);
    }

    public class Section
    {
        public HeaderFooterCollection HeadersAndFooters { get; } = new HeaderFooterCollection();
    }

    /// <summary>The document's sections; this control has one, number 1.</summary>
    public class SectionCollection
    {
        private readonly TextControl _tx;
        private Section _one = new Section();
        internal SectionCollection(TextControl tx) { _tx = tx; }
        public Section Item(int index) => index == 1 ? _one : null;
        internal Section First => _one;
        internal void Reset() { _one = new Section(); }
    }

    /// <summary>A field in the text: 1-based Start and Length.</summary>
    public class TextField
    {
        public int Start { get; set; }
        public int Length { get; set; }
        public string Text { get; set; } = "";
    }

    public class HypertextLink : TextField
    {
        public string Target { get; set; } = "";
    }

    public class DocumentLink : TextField
    {
    }
}
