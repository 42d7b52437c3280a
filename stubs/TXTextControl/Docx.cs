// Part of the TX Text Control stand-in (namespace TXTextControl): writes the stand-in TextControl's
// document as WordprocessingML (.docx) through DocumentFormat.OpenXml: its paragraphs (fonts, sizes,
// bold/italic/underline, colours, raised/lowered text, alignment, indent, line spacing), its tables
// (column widths, cell borders) and the page size and margins. Pictures, header and footer are left out.
using System.IO;
using System.Linq;
using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Packaging;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace TXTextControl
{
    /// <summary>
    /// Builds the .docx in memory. Write lets RtfWriter.WalkBody walk the text, with the tables
    /// sorted by start, and appends a Word table for each table and a paragraph for each paragraph
    /// range, then the page settings. The package reaches the stream when the document is disposed,
    /// so the bytes are read after the using block. Paragraph cuts a range into runs of characters
    /// whose formats match and skips picture characters. Line spacing 150 becomes 240 * 150 / 100 =
    /// 360. Each table cell becomes one paragraph, styled by the format at the cell's end.
    /// </summary>
    internal static class DocxWriter
    {
        public static byte[] Write(TextControl tx)
        {
            var body = new W.Body();
            RtfWriter.WalkBody(tx, tx.Tables.Items.OrderBy(t => t.Start).ToList(),
                table => body.Append(Table(tx, table)),
                (start, end, pf, par) => body.Append(Paragraph(tx, start, end, pf)));
            body.Append(new W.SectionProperties(
                new W.PageSize { Width = (uint)tx.PageSize.Width, Height = (uint)tx.PageSize.Height },
                new W.PageMargin { Top = RtfWriter.Twips(tx.PageMargins.Top), Bottom = RtfWriter.Twips(tx.PageMargins.Bottom),
                    Left = (uint)RtfWriter.Twips(tx.PageMargins.Left), Right = (uint)RtfWriter.Twips(tx.PageMargins.Right) }));

            var ms = new MemoryStream();
            using (var doc = WordprocessingDocument.Create(ms, WordprocessingDocumentType.Document))
                doc.AddMainDocumentPart().Document = new W.Document(body);
            return ms.ToArray();
        }

        private static W.Paragraph Paragraph(TextControl tx, int start, int end, CharFormat pf)
        {
            var p = new W.Paragraph(new W.ParagraphProperties(
                new W.SpacingBetweenLines { Line = (240 * pf.LineSpacing / 100).ToString(), LineRule = W.LineSpacingRuleValues.Auto },
                new W.Indentation { Left = pf.LeftIndent.ToString() },
                new W.Justification { Val = pf.Alignment == HorizontalAlignment.Center ? W.JustificationValues.Center
                    : pf.Alignment == HorizontalAlignment.Right ? W.JustificationValues.Right
                    : pf.Alignment == HorizontalAlignment.Justify ? W.JustificationValues.Both : W.JustificationValues.Left }));
            int i = start;
            while (i < end)
            {
                var f = tx.Formats[i];
                if (f.Image != null) { i++; continue; }
                int j = i + 1;
                while (j < end && tx.Formats[j].SameRun(f)) j++;
                string font = f.FontName ?? "Arial";
                var rp = new W.RunProperties(new W.RunFonts { Ascii = font, HighAnsi = font, EastAsia = font });
                if (f.Bold) rp.Append(new W.Bold());
                if (f.Italic) rp.Append(new W.Italic());
                rp.Append(new W.Color { Val = (f.ForeColor.ToArgb() & 0xFFFFFF).ToString("X6") });
                if (f.Baseline != 0) rp.Append(new W.Position { Val = (f.Baseline / 10).ToString() });
                rp.Append(new W.FontSize { Val = System.Math.Max(2, f.FontSize / 10).ToString() });
                if (f.Underline != FontUnderlineStyle.None)
                    rp.Append(new W.Underline { Val = f.Underline == FontUnderlineStyle.Doubled ? W.UnderlineValues.Double : W.UnderlineValues.Single });
                var run = new W.Run(rp);
                // tabs and line breaks (inside table cells) as Word's own; the text between as text
                foreach (string part in System.Text.RegularExpressions.Regex.Split(tx.Doc.ToString(i, j - i), "([\t\n])"))
                {
                    if (part == "\t") run.Append(new W.TabChar());
                    else if (part == "\n") run.Append(new W.Break());
                    else if (part != "") run.Append(new W.Text(part) { Space = SpaceProcessingModeValues.Preserve });
                }
                p.Append(run);
                i = j;
            }
            return p;
        }

        private static W.Table Table(TextControl tx, Table t)
        {
            var tbl = new W.Table(
                new W.TableProperties(new W.TableIndentation { Width = t.Columns.Left, Type = W.TableWidthUnitValues.Dxa },
                    new W.TableLayout { Type = W.TableLayoutValues.Fixed }),
                new W.TableGrid(t.Columns.Widths.Select(w => new W.GridColumn { Width = w.ToString() })));
            for (int r = 0; r < t.Rows; r++)
            {
                var row = new W.TableRow();
                for (int c = 0; c < t.Cols; c++)
                {
                    var tcPr = new W.TableCellProperties(new W.TableCellWidth { Width = t.Columns.Widths[c].ToString(), Type = W.TableWidthUnitValues.Dxa });
                    var fm = t.Columns.Formats[r, c];
                    if (fm != null)
                    {
                        // a width of 1 is a pixel (15 twips, 6 eighths of a point)
                        var b = new W.TableCellBorders();
                        if (fm.TopBorderWidth > 0) b.Append(new W.TopBorder { Val = W.BorderValues.Single, Size = (uint)fm.TopBorderWidth * 6 });
                        if (fm.LeftBorderWidth > 0) b.Append(new W.LeftBorder { Val = W.BorderValues.Single, Size = (uint)fm.LeftBorderWidth * 6 });
                        if (fm.BottomBorderWidth > 0) b.Append(new W.BottomBorder { Val = W.BorderValues.Single, Size = (uint)fm.BottomBorderWidth * 6 });
                        if (fm.RightBorderWidth > 0) b.Append(new W.RightBorder { Val = W.BorderValues.Single, Size = (uint)fm.RightBorderWidth * 6 });
                        tcPr.Append(b);
                    }
                    int s = t.CellStart(r, c), e = s + t.Len[r, c];
                    row.Append(new W.TableCell(tcPr, Paragraph(tx, s, e, tx.Formats[System.Math.Min(e, tx.Formats.Count - 1)])));
                }
                tbl.Append(row);
            }
            return tbl;
        }
    }
}
