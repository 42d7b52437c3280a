// Stand-in for Xceed DocX's Paragraph and Table (Xceed.Document.NET) over DocumentFormat.OpenXml.
// Append adds a run; the formatting calls that follow (FontSize, Bold, Script, ...) apply to the
// runs of the last Append, as in the original's formatting chain.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using DocumentFormat.OpenXml;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Xceed.Document.NET
{
    public class Paragraph
    {
        internal readonly W.Paragraph Xml;
        internal readonly Document Doc;
        private readonly List<W.Run> _last = new List<W.Run>();

        internal Paragraph(Document doc, W.Paragraph xml) { Doc = doc; Xml = xml; }

        private W.ParagraphProperties PProps()
        {
            var p = Xml.GetFirstChild<W.ParagraphProperties>();
            if (p == null) { p = new W.ParagraphProperties(); Xml.PrependChild(p); }
            return p;
        }

        /// <summary>Style id of the paragraph (pStyle).</summary>
        public string StyleName
        {
            get => Xml.ParagraphProperties?.ParagraphStyleId?.Val?.Value ?? "Normal";
            set => PProps().ParagraphStyleId = new W.ParagraphStyleId { Val = value };
        }

        /// <summary>Adds text at the end; line breaks become breaks, tabs tabs.</summary>
        public Paragraph Append(string text)
        {
            _last.Clear();
            var run = new W.Run();
            var parts = (text ?? "").Replace("\r\n", "\n").Replace('\r', '\n').Split('\n');
            for (int i = 0; i < parts.Length; i++)
            {
                if (i > 0) run.AppendChild(new W.Break());
                var tabs = parts[i].Split('\t');
                for (int j = 0; j < tabs.Length; j++)
                {
                    if (j > 0) run.AppendChild(new W.TabChar());
                    if (tabs[j].Length > 0) run.AppendChild(new W.Text(tabs[j]) { Space = SpaceProcessingModeValues.Preserve });
                }
            }
            Xml.AppendChild(run);
            _last.Add(run);
            return this;
        }

        /// <summary>Adds text at the end with the given size, bold, colour and script.</summary>
        public Paragraph Append(string text, Formatting formatting)
        {
            Append(text);
            foreach (var r in _last)
            {
                if (formatting?.Size != null) Run.SetSize(r, formatting.Size.Value);
                if (formatting?.Script != null) Run.SetScript(r, formatting.Script.Value);
                if (formatting?.Bold == true) Run.Props(r).Bold = new W.Bold();
                if (formatting?.FontColor != null) Run.Props(r).Color = new W.Color { Val = (formatting.FontColor.Value.ToArgb() & 0xFFFFFF).ToString("X6") };
            }
            return this;
        }

        /// <summary>Runs the formatting calls apply to: the last Append's, or all runs when nothing
        /// was appended through this object.</summary>
        private IEnumerable<W.Run> Target => _last.Count > 0 ? _last : Xml.Elements<W.Run>().ToList();

        public Paragraph FontSize(double fontSize) { foreach (var r in Target) Run.SetSize(r, fontSize); return this; }
        public Paragraph Script(Script script) { foreach (var r in Target) Run.SetScript(r, script); return this; }

        /// <summary>Adds the picture as an inline drawing at the end.</summary>
        public Paragraph AppendPicture(Picture picture)
        {
            _last.Clear();
            var run = new W.Run(picture.Build());
            Xml.AppendChild(run);
            _last.Add(run);
            return this;
        }

        public Paragraph InsertParagraphAfterSelf(string text)
        {
            var p = new W.Paragraph();
            Xml.InsertAfterSelf(p);
            var para = new Paragraph(Doc, p);
            if (!string.IsNullOrEmpty(text)) para.Append(text);
            return para;
        }

    }

    public class Cell
    {
        internal readonly W.TableCell Xml;
        private readonly Document _doc;
        internal Cell(Document doc, W.TableCell xml) { _doc = doc; Xml = xml; }

        public List<Paragraph> Paragraphs => Xml.Elements<W.Paragraph>().Select(p => new Paragraph(_doc, p)).ToList();

        private W.TableCellProperties Props()
        {
            var p = Xml.GetFirstChild<W.TableCellProperties>();
            if (p == null) { p = new W.TableCellProperties(); Xml.PrependChild(p); }
            return p;
        }

        public VerticalAlignment VerticalAlignment
        {
            get
            {
                var v = Xml.TableCellProperties?.TableCellVerticalAlignment?.Val?.Value;
                return v == W.TableVerticalAlignmentValues.Center ? VerticalAlignment.Center
                    : v == W.TableVerticalAlignmentValues.Bottom ? VerticalAlignment.Bottom : VerticalAlignment.Top;
            }
            set
            {
                Props().TableCellVerticalAlignment = new W.TableCellVerticalAlignment
                {
                    Val = value == VerticalAlignment.Center ? W.TableVerticalAlignmentValues.Center
                        : value == VerticalAlignment.Bottom ? W.TableVerticalAlignmentValues.Bottom : W.TableVerticalAlignmentValues.Top
                };
            }
        }

        /// <summary>Width in points.</summary>
        internal double Width
        {
            get => double.TryParse(Xml.TableCellProperties?.TableCellWidth?.Width?.Value, out double w) ? w / 20 : 0;
            set => Props().TableCellWidth = new W.TableCellWidth { Width = ((int)Math.Round(value * 20)).ToString(), Type = W.TableWidthUnitValues.Dxa };
        }
    }

    public class Row
    {
        internal readonly W.TableRow Xml;
        private readonly Document _doc;
        internal Row(Document doc, W.TableRow xml) { _doc = doc; Xml = xml; }

        public List<Cell> Cells => Xml.Elements<W.TableCell>().Select(c => new Cell(_doc, c)).ToList();

        /// <summary>All paragraphs of the row's cells, in order.</summary>
        public List<Paragraph> Paragraphs => Xml.Elements<W.TableCell>().SelectMany(c => c.Elements<W.Paragraph>()).Select(p => new Paragraph(_doc, p)).ToList();
    }

    public class Table
    {
        internal readonly W.Table Xml;
        private readonly Document _doc;

        internal Table(Document doc, W.Table xml) { _doc = doc; Xml = xml; }

        /// <summary>A new table with single borders and equal columns over the text width.</summary>
        internal static Table Create(Document doc, int rows, int cols)
        {
            int width = (int)Math.Round(doc.TextWidth * 20 / Math.Max(1, cols));
            var border = new W.TableBorders(
                new W.TopBorder { Val = W.BorderValues.Single, Size = 4 }, new W.LeftBorder { Val = W.BorderValues.Single, Size = 4 },
                new W.BottomBorder { Val = W.BorderValues.Single, Size = 4 }, new W.RightBorder { Val = W.BorderValues.Single, Size = 4 },
                new W.InsideHorizontalBorder { Val = W.BorderValues.Single, Size = 4 }, new W.InsideVerticalBorder { Val = W.BorderValues.Single, Size = 4 });
            var t = new W.Table(new W.TableProperties(new W.TableWidth { Width = "0", Type = W.TableWidthUnitValues.Auto }, border));
            var grid = new W.TableGrid();
            for (int c = 0; c < cols; c++) grid.AppendChild(new W.GridColumn { Width = width.ToString() });
            t.AppendChild(grid);
            for (int r = 0; r < rows; r++)
            {
                var row = new W.TableRow();
                for (int c = 0; c < cols; c++)
                    row.AppendChild(new W.TableCell(new W.TableCellProperties(new W.TableCellWidth { Width = width.ToString(), Type = W.TableWidthUnitValues.Dxa }), new W.Paragraph()));
                t.AppendChild(row);
            }
            return new Table(doc, t);
        }

        public List<Row> Rows => Xml.Elements<W.TableRow>().Select(r => new Row(_doc, r)).ToList();
        public int ColumnCount => Xml.GetFirstChild<W.TableGrid>()?.Elements<W.GridColumn>().Count() ?? 0;
        private W.TableProperties Props()
        {
            var p = Xml.GetFirstChild<W.TableProperties>();
            if (p == null) { p = new W.TableProperties(); Xml.PrependChild(p); }
            return p;
        }

        public Alignment Alignment
        {
            get
            {
                var v = Xml.GetFirstChild<W.TableProperties>()?.TableJustification?.Val?.Value;
                return v == W.TableRowAlignmentValues.Center ? Alignment.center : v == W.TableRowAlignmentValues.Right ? Alignment.right : Alignment.left;
            }
            set
            {
                Props().TableJustification = new W.TableJustification
                {
                    Val = value == Alignment.center ? W.TableRowAlignmentValues.Center : value == Alignment.right ? W.TableRowAlignmentValues.Right : W.TableRowAlignmentValues.Left
                };
            }
        }

        private AutoFit _autoFit = AutoFit.ColumnWidth;

        /// <summary>Fixed keeps the column widths; Contents and Window let Word size the table.</summary>
        public AutoFit AutoFit
        {
            get => _autoFit;
            set
            {
                _autoFit = value;
                var p = Props();
                p.TableLayout = new W.TableLayout { Type = value == AutoFit.Fixed || value == AutoFit.ColumnWidth ? W.TableLayoutValues.Fixed : W.TableLayoutValues.Autofit };
                p.TableWidth = value == AutoFit.Window ? new W.TableWidth { Width = "5000", Type = W.TableWidthUnitValues.Pct } : new W.TableWidth { Width = "0", Type = W.TableWidthUnitValues.Auto };
            }
        }

        /// <summary>Column widths in points, for the grid and every cell.</summary>
        public void SetWidths(float[] widths)
        {
            var grid = Xml.GetFirstChild<W.TableGrid>();
            var cols = grid.Elements<W.GridColumn>().ToList();
            for (int c = 0; c < cols.Count && c < widths.Length; c++) cols[c].Width = ((int)Math.Round(widths[c] * 20)).ToString();
            foreach (var row in Rows)
            {
                var cells = row.Cells;
                for (int c = 0; c < cells.Count && c < widths.Length; c++) cells[c].Width = widths[c];
            }
        }

        /// <summary>Merges the cells of one column from startRow to endRow (both counted from 0).</summary>
        public void MergeCellsInColumn(int columnIndex, int startRow, int endRow)
        {
            var rows = Xml.Elements<W.TableRow>().ToList();
            // When the row range is out of bounds or startRow is not below endRow, this stub
            // returns and leaves the table unchanged, whereas Xceed throws
            // IndexOutOfRangeException for such indexes.
            if (startRow < 0 || endRow >= rows.Count || startRow >= endRow) return;
            for (int r = startRow; r <= endRow; r++)
            {
                var cell = rows[r].Elements<W.TableCell>().ElementAtOrDefault(columnIndex);
                if (cell == null) continue;
                var props = cell.GetFirstChild<W.TableCellProperties>() ?? cell.PrependChild(new W.TableCellProperties());
                props.VerticalMerge = new W.VerticalMerge { Val = r == startRow ? W.MergedCellValues.Restart : W.MergedCellValues.Continue };
                if (r > startRow)
                {
                    // the merged cell's text moves to the first cell
                    var first = rows[startRow].Elements<W.TableCell>().ElementAt(columnIndex);
                    foreach (var p in cell.Elements<W.Paragraph>().ToList())
                        if (p.Descendants<W.Text>().Any(t => t.Text.Length > 0)) { p.Remove(); first.AppendChild(p); }
                    if (!cell.Elements<W.Paragraph>().Any()) cell.AppendChild(new W.Paragraph());
                }
            }
        }

        public Paragraph InsertParagraphAfterSelf(string text)
        {
            var p = new W.Paragraph();
            Xml.InsertAfterSelf(p);
            var para = new Paragraph(_doc, p);
            if (!string.IsNullOrEmpty(text)) para.Append(text);
            return para;
        }
    }
}
