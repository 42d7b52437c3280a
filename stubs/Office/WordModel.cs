// Stand-in for Word's document store behind the automation stand-in (WordAutomation.cs):
// paragraphs of formatted runs, tables, pictures, bookmarks and a table of contents. Documents
// are read from .docx (DocumentFormat.OpenXml) or RTF (plain text of its paragraphs, through
// RichTextBox) and written as .docx (DocumentFormat.OpenXml) or RTF.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Text;
using System.Windows.Forms;
using DocumentFormat.OpenXml.Packaging;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace WordAutomation
{
    internal class RunFormat
    {
        public string Font = "Times New Roman", FontFarEast = "宋体";
        public float Size = 10.5f;
        public bool Bold, Italic, Underline, Superscript, Subscript;
        public int Color;

        public RunFormat Copy() { return (RunFormat)MemberwiseClone(); }
    }

    internal class Run
    {
        public string Text = "";
        public RunFormat Format;
        /// <summary>A picture run: the file's bytes, its kind (extension) and size in points.</summary>
        public byte[] Picture;
        public string PictureKind;
        public float Width, Height;

        public Run Copy()
        {
            var r = (Run)MemberwiseClone();
            r.Format = Format.Copy();
            return r;
        }
    }

    internal class Para
    {
        public List<Run> Runs = new List<Run>();
        /// <summary>0 normal, 1..3 heading level.</summary>
        public int Heading;
        public int Align;
        public bool PageBreakBefore, Toc;
        public Dictionary<string, int> Bookmarks = new Dictionary<string, int>();

        public int Length { get { int n = 0; foreach (Run r in Runs) n += r.Picture != null ? 1 : r.Text.Length; return n; } }

        public string Text
        {
            get { var sb = new StringBuilder(); foreach (Run r in Runs) sb.Append(r.Picture != null ? "" : r.Text); return sb.ToString(); }
        }

        public Para Copy()
        {
            var p = (Para)MemberwiseClone();
            p.Runs = Runs.ConvertAll(r => r.Copy());
            p.Bookmarks = new Dictionary<string, int>(Bookmarks);
            return p;
        }

        /// <summary>Inserts a run at a character offset; returns the offset after it.</summary>
        public int Insert(int offset, Run run)
        {
            int pos = 0;
            for (int i = 0; i < Runs.Count; i++)
            {
                Run r = Runs[i];
                int len = r.Picture != null ? 1 : r.Text.Length;
                if (offset <= pos + len && r.Picture == null && offset >= pos && run.Picture == null && SameFormat(r.Format, run.Format))
                {
                    r.Text = r.Text.Insert(offset - pos, run.Text);
                    return offset + run.Text.Length;
                }
                if (offset < pos + len || (offset == pos + len && i == Runs.Count - 1))
                {
                    if (offset > pos && offset < pos + len)
                    {
                        Run tail = r.Copy();
                        tail.Text = r.Text.Substring(offset - pos);
                        r.Text = r.Text.Substring(0, offset - pos);
                        Runs.Insert(i + 1, tail);
                        Runs.Insert(i + 1, run);
                    }
                    else Runs.Insert(offset == pos ? i : i + 1, run);
                    return offset + (run.Picture != null ? 1 : run.Text.Length);
                }
                pos += len;
            }
            Runs.Add(run);
            return offset + (run.Picture != null ? 1 : run.Text.Length);
        }

        /// <summary>Splits at an offset: this keeps the head, the result holds the tail.</summary>
        public Para Split(int offset)
        {
            var tail = new Para { Heading = Heading, Align = Align };
            int pos = 0;
            var keep = new List<Run>();
            foreach (Run r in Runs)
            {
                int len = r.Picture != null ? 1 : r.Text.Length;
                if (pos + len <= offset) keep.Add(r);
                else if (pos >= offset) tail.Runs.Add(r);
                else
                {
                    Run t = r.Copy();
                    t.Text = r.Text.Substring(offset - pos);
                    r.Text = r.Text.Substring(0, offset - pos);
                    keep.Add(r);
                    tail.Runs.Add(t);
                }
                pos += len;
            }
            Runs = keep;
            return tail;
        }

        /// <summary>Removes the character before offset; false at the paragraph's start.</summary>
        public bool RemoveBefore(int offset)
        {
            int pos = 0;
            foreach (Run r in Runs)
            {
                int len = r.Picture != null ? 1 : r.Text.Length;
                if (offset > pos && offset <= pos + len)
                {
                    if (r.Picture != null) Runs.Remove(r);
                    else r.Text = r.Text.Remove(offset - pos - 1, 1);
                    return true;
                }
                pos += len;
            }
            return false;
        }

        private static bool SameFormat(RunFormat a, RunFormat b)
        {
            return a.Font == b.Font && a.FontFarEast == b.FontFarEast && a.Size == b.Size && a.Bold == b.Bold && a.Italic == b.Italic
                && a.Underline == b.Underline && a.Superscript == b.Superscript && a.Subscript == b.Subscript && a.Color == b.Color;
        }
    }

    internal class TableCellData
    {
        public Para Para = new Para();
        /// <summary>0 none, 1 first of a vertical merge, 2 merged into the cell above.</summary>
        public int VMerge;
    }

    internal class TableData
    {
        public List<List<TableCellData>> Rows = new List<List<TableCellData>>();
        public List<float> Widths = new List<float>();
        public int RowAlignment;
        public bool AllowBreakAcrossPages = true;
        public int BorderStyle = 1;

        public TableData(int rows, int cols)
        {
            for (int r = 0; r < rows; r++)
            {
                var row = new List<TableCellData>();
                for (int c = 0; c < cols; c++) row.Add(new TableCellData());
                Rows.Add(row);
            }
            for (int c = 0; c < cols; c++) Widths.Add(426f / Math.Max(1, cols));
        }

        public TableData Copy()
        {
            var t = (TableData)MemberwiseClone();
            t.Widths = new List<float>(Widths);
            t.Rows = Rows.ConvertAll(row => row.ConvertAll(c => new TableCellData { Para = c.Para.Copy(), VMerge = c.VMerge }));
            return t;
        }
    }

    /// <summary>The blocks of a document: Para and TableData, in order.</summary>
    internal class DocBody
    {
        public List<object> Blocks = new List<object> { new Para() };

        public static List<object> CopyBlocks(IEnumerable<object> blocks)
        {
            var list = new List<object>();
            foreach (object b in blocks) list.Add(b is Para ? (object)((Para)b).Copy() : ((TableData)b).Copy());
            return list;
        }

        public IEnumerable<Para> Headings()
        {
            foreach (object b in Blocks)
                if (b is Para && ((Para)b).Heading > 0 && ((Para)b).Text.Trim().Length > 0) yield return (Para)b;
        }

        // ---- reading ----

        /// <summary>Reads a .docx, or an RTF file under any name; other data can't be read here.</summary>
        public static List<object> Read(string path)
        {
            byte[] head = new byte[5];
            using (var f = File.OpenRead(path)) f.Read(head, 0, 5);
            if (head[0] == 'P' && head[1] == 'K') return ReadDocx(path);
            if (Encoding.ASCII.GetString(head) == "{\\rtf") return ReadRtf(File.ReadAllText(path, Encoding.ASCII));
            throw new IOException("This document's format can't be read here: " + path);
        }

        public static List<object> ReadRtf(string rtf)
        {
            var blocks = new List<object>();
            using (var box = new RichTextBox())
            {
                // Fonts, sizes, tables and pictures of the RTF are not kept, though Word reads
                // them all.
                box.Rtf = rtf;
                foreach (string line in box.Text.Replace("\r\n", "\n").Split('\n'))
                {
                    var p = new Para();
                    if (line.Length > 0) p.Runs.Add(new Run { Text = line, Format = new RunFormat() });
                    blocks.Add(p);
                }
            }
            return blocks;
        }

        private static List<object> ReadDocx(string path)
        {
            var blocks = new List<object>();
            using (var doc = WordprocessingDocument.Open(path, false))
            {
                W.Body body = doc.MainDocumentPart.Document.Body;
                foreach (var el in body.ChildElements)
                {
                    if (el is W.Paragraph) blocks.Add(ReadPara((W.Paragraph)el));
                    else if (el is W.Table)
                    {
                        // Cell spans and vertical merges are not read, so merged cells come back
                        // as separate cells, unlike in Word.
                        var rows = new List<W.TableRow>(((W.Table)el).Elements<W.TableRow>());
                        int cols = 0;
                        foreach (W.TableRow r in rows) cols = Math.Max(cols, new List<W.TableCell>(r.Elements<W.TableCell>()).Count);
                        var t = new TableData(rows.Count, cols);
                        for (int r = 0; r < rows.Count; r++)
                        {
                            int c = 0;
                            foreach (W.TableCell cell in rows[r].Elements<W.TableCell>())
                            {
                                var para = new Para();
                                foreach (W.Paragraph p in cell.Elements<W.Paragraph>())
                                {
                                    Para q = ReadPara(p);
                                    // Each cell's paragraphs are joined into one with line breaks;
                                    // Word keeps them as separate paragraphs.
                                    if (para.Runs.Count > 0 && q.Runs.Count > 0) para.Runs.Add(new Run { Text = "\n", Format = new RunFormat() });
                                    para.Runs.AddRange(q.Runs);
                                }
                                t.Rows[r][c++].Para = para;
                            }
                        }
                        blocks.Add(t);
                    }
                }
            }
            if (blocks.Count == 0) blocks.Add(new Para());
            return blocks;
        }

        private static Para ReadPara(W.Paragraph p)
        {
            var para = new Para();
            W.ParagraphStyleId style = p.ParagraphProperties?.ParagraphStyleId;
            if (style != null && style.Val != null)
            {
                string id = style.Val.Value;
                if (id.StartsWith("Heading", StringComparison.OrdinalIgnoreCase) && id.Length > 7) int.TryParse(id.Substring(7), out para.Heading);
            }
            // Only bold, italic, size and super- or subscript are read. Fonts, underline, colour,
            // alignment, page breaks and pictures in the file are dropped, which Word keeps.
            foreach (var el in p.Descendants())
            {
                if (el is W.BookmarkStart && ((W.BookmarkStart)el).Name != null)
                    para.Bookmarks[((W.BookmarkStart)el).Name.Value] = para.Length;
                else if (el is W.Text)
                {
                    var f = new RunFormat();
                    W.RunProperties rp = (el.Parent as W.Run)?.RunProperties;
                    if (rp != null)
                    {
                        // Any bold or italic element counts as on, even one with a false value
                        // that Word reads as off.
                        f.Bold = rp.Bold != null;
                        f.Italic = rp.Italic != null;
                        if (rp.FontSize?.Val != null) f.Size = float.Parse(rp.FontSize.Val.Value, CultureInfo.InvariantCulture) / 2;
                        if (rp.VerticalTextAlignment?.Val != null)
                        {
                            f.Superscript = rp.VerticalTextAlignment.Val.Value == W.VerticalPositionValues.Superscript;
                            f.Subscript = rp.VerticalTextAlignment.Val.Value == W.VerticalPositionValues.Subscript;
                        }
                    }
                    para.Runs.Add(new Run { Text = ((W.Text)el).Text, Format = f });
                }
            }
            return para;
        }

        // ---- writing ----

        public void WriteDocx(string path)
        {
            using (var doc = WordprocessingDocument.Create(path, DocumentFormat.OpenXml.WordprocessingDocumentType.Document))
            {
                MainDocumentPart main = doc.AddMainDocumentPart();
                var styles = main.AddNewPart<StyleDefinitionsPart>();
                styles.Styles = new W.Styles();
                for (int level = 1; level <= 3; level++)
                    styles.Styles.Append(new W.Style(
                        new W.StyleName { Val = "heading " + level },
                        new W.StyleParagraphProperties(new W.KeepNext(), new W.OutlineLevel { Val = level - 1 }),
                        new W.StyleRunProperties(new W.Bold(), new W.FontSize { Val = (36 - 4 * level).ToString(CultureInfo.InvariantCulture) }))
                    { Type = W.StyleValues.Paragraph, StyleId = "Heading" + level });
                var body = new W.Body();
                int id = 1;
                foreach (object b in Blocks)
                {
                    if (b is Para) body.Append(DocxPara((Para)b, main, ref id));
                    else body.Append(DocxTable((TableData)b, main, ref id));
                }
                main.Document = new W.Document(body);
                main.Document.Save();
            }
        }

        private W.Paragraph DocxPara(Para p, MainDocumentPart main, ref int id)
        {
            var props = new W.ParagraphProperties();
            if (p.Heading > 0) props.Append(new W.ParagraphStyleId { Val = "Heading" + p.Heading });
            if (p.PageBreakBefore) props.Append(new W.PageBreakBefore());
            if (p.Align > 0) props.Append(new W.Justification { Val = p.Align == 1 ? W.JustificationValues.Center : p.Align == 2 ? W.JustificationValues.Right : W.JustificationValues.Both });
            var para = new W.Paragraph(props);
            if (p.Toc)
            {
                // The field's shown result is just the heading texts, one per line, with no page
                // numbers or links until Word updates the field.
                var field = new W.SimpleField { Instruction = " TOC \\o \"1-3\" \\h " };
                foreach (Para h in Headings()) field.Append(new W.Run(new W.Text(h.Text) { Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve }), new W.Run(new W.Break()));
                para.Append(field);
            }
            foreach (KeyValuePair<string, int> bm in p.Bookmarks)
            {
                para.Append(new W.BookmarkStart { Name = bm.Key, Id = id.ToString(CultureInfo.InvariantCulture) });
                para.Append(new W.BookmarkEnd { Id = (id++).ToString(CultureInfo.InvariantCulture) });
            }
            foreach (Run r in p.Runs)
            {
                if (r.Picture != null) { para.Append(DocxPicture(r, main, ref id)); continue; }
                var rp = new W.RunProperties(new W.RunFonts { Ascii = r.Format.Font, HighAnsi = r.Format.Font, EastAsia = r.Format.FontFarEast });
                if (r.Format.Bold) rp.Append(new W.Bold());
                if (r.Format.Italic) rp.Append(new W.Italic());
                // Color 0 is written as no colour, so a black run takes the automatic colour,
                // which Word tells apart from black.
                if (r.Format.Color != 0) rp.Append(new W.Color { Val = HexColor(r.Format.Color) });
                rp.Append(new W.FontSize { Val = ((int)Math.Round(r.Format.Size * 2)).ToString(CultureInfo.InvariantCulture) });
                if (r.Format.Underline) rp.Append(new W.Underline { Val = W.UnderlineValues.Single });
                if (r.Format.Superscript || r.Format.Subscript)
                    rp.Append(new W.VerticalTextAlignment { Val = r.Format.Superscript ? W.VerticalPositionValues.Superscript : W.VerticalPositionValues.Subscript });
                var run = new W.Run(rp);
                string[] lines = r.Text.Split('\n');
                for (int i = 0; i < lines.Length; i++)
                {
                    if (i > 0) run.Append(new W.Break());
                    run.Append(new W.Text(lines[i]) { Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve });
                }
                para.Append(run);
            }
            return para;
        }

        private W.Table DocxTable(TableData t, MainDocumentPart main, ref int id)
        {
            var border = t.BorderStyle == 0 ? W.BorderValues.None : W.BorderValues.Single;
            var table = new W.Table(new W.TableProperties(
                new W.TableJustification { Val = t.RowAlignment == 1 ? W.TableRowAlignmentValues.Center : W.TableRowAlignmentValues.Left },
                new W.TableBorders(
                    new W.TopBorder { Val = border, Size = 4 }, new W.LeftBorder { Val = border, Size = 4 },
                    new W.BottomBorder { Val = border, Size = 4 }, new W.RightBorder { Val = border, Size = 4 },
                    new W.InsideHorizontalBorder { Val = border, Size = 4 }, new W.InsideVerticalBorder { Val = border, Size = 4 })));
            var grid = new W.TableGrid();
            foreach (float w in t.Widths) grid.Append(new W.GridColumn { Width = Twips(w).ToString(CultureInfo.InvariantCulture) });
            table.Append(grid);
            foreach (List<TableCellData> row in t.Rows)
            {
                var tr = new W.TableRow();
                if (!t.AllowBreakAcrossPages) tr.Append(new W.TableRowProperties(new W.CantSplit()));
                for (int c = 0; c < row.Count; c++)
                {
                    var props = new W.TableCellProperties(new W.TableCellWidth { Width = Twips(t.Widths[c]).ToString(CultureInfo.InvariantCulture), Type = W.TableWidthUnitValues.Dxa });
                    if (row[c].VMerge > 0) props.Append(new W.VerticalMerge { Val = row[c].VMerge == 1 ? W.MergedCellValues.Restart : W.MergedCellValues.Continue });
                    tr.Append(new W.TableCell(props, DocxPara(row[c].Para, main, ref id)));
                }
                table.Append(tr);
            }
            return table;
        }

        private static DocumentFormat.OpenXml.OpenXmlElement DocxPicture(Run r, MainDocumentPart main, ref int id)
        {
            PartTypeInfo type;
            switch (r.PictureKind)
            {
                case "wmf": type = ImagePartType.Wmf; break;
                case "emf": type = ImagePartType.Emf; break;
                case "jpg": case "jpeg": type = ImagePartType.Jpeg; break;
                case "gif": type = ImagePartType.Gif; break;
                case "bmp": type = ImagePartType.Bmp; break;
                // Any other kind, tiff among them, is stored as a PNG part whatever its real
                // bytes.
                default: type = ImagePartType.Png; break;
            }
            ImagePart part = main.AddImagePart(type);
            using (var s = new MemoryStream(r.Picture)) part.FeedData(s);
            string rel = main.GetIdOfPart(part);
            long cx = (long)(r.Width * 12700), cy = (long)(r.Height * 12700);
            int n = id++;
            string xml =
                "<w:r xmlns:w=\"http://schemas.openxmlformats.org/wordprocessingml/2006/main\"><w:drawing>" +
                "<wp:inline xmlns:wp=\"http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing\">" +
                "<wp:extent cx=\"" + cx + "\" cy=\"" + cy + "\"/><wp:docPr id=\"" + n + "\" name=\"Picture " + n + "\"/>" +
                "<a:graphic xmlns:a=\"http://schemas.openxmlformats.org/drawingml/2006/main\"><a:graphicData uri=\"http://schemas.openxmlformats.org/drawingml/2006/picture\">" +
                "<pic:pic xmlns:pic=\"http://schemas.openxmlformats.org/drawingml/2006/picture\"><pic:nvPicPr><pic:cNvPr id=\"" + n + "\" name=\"Picture " + n + "\"/><pic:cNvPicPr/></pic:nvPicPr>" +
                "<pic:blipFill><a:blip xmlns:r=\"http://schemas.openxmlformats.org/officeDocument/2006/relationships\" r:embed=\"" + rel + "\"/><a:stretch><a:fillRect/></a:stretch></pic:blipFill>" +
                "<pic:spPr><a:xfrm><a:off x=\"0\" y=\"0\"/><a:ext cx=\"" + cx + "\" cy=\"" + cy + "\"/></a:xfrm><a:prstGeom prst=\"rect\"><a:avLst/></a:prstGeom></pic:spPr></pic:pic>" +
                "</a:graphicData></a:graphic></wp:inline></w:drawing></w:r>";
            return new W.Run(xml);
        }

        /// <summary>RTF of the document: paragraphs, runs, tables (rows of cells), pictures as PNG.</summary>
        public string WriteRtf()
        {
            var fonts = new List<string>();
            var colors = new List<int> { 0 };
            var body = new StringBuilder();
            foreach (object b in Blocks)
            {
                if (b is Para) { RtfPara(body, (Para)b, fonts, colors, false); body.Append("\\par\r\n"); continue; }
                var t = (TableData)b;
                foreach (List<TableCellData> row in t.Rows)
                {
                    body.Append("\\trowd\\trgaph108").Append(t.RowAlignment == 1 ? "\\trqc" : "");
                    float right = 0;
                    for (int c = 0; c < row.Count; c++)
                    {
                        right += t.Widths[c];
                        if (row[c].VMerge == 1) body.Append("\\clvmgf");
                        if (row[c].VMerge == 2) body.Append("\\clvmrg");
                        if (t.BorderStyle != 0) body.Append("\\clbrdrt\\brdrs\\clbrdrl\\brdrs\\clbrdrb\\brdrs\\clbrdrr\\brdrs");
                        body.Append("\\cellx").Append(Twips(right));
                    }
                    body.Append("\r\n");
                    foreach (TableCellData cell in row) { RtfPara(body, cell.Para, fonts, colors, true); body.Append("\\cell "); }
                    body.Append("\\row\r\n");
                }
                body.Append("\\pard\r\n");
            }
            var sb = new StringBuilder("{\\rtf1\\ansi\\ansicpg936\\deff0{\\fonttbl");
            // Only the far-east font of each run reaches the RTF font table. The Latin font in
            // Font is not written, where Word writes both.
            for (int i = 0; i < fonts.Count; i++) sb.Append("{\\f").Append(i).Append("\\fnil\\fcharset134 ").Append(RtfText(fonts[i])).Append(";}");
            sb.Append("}{\\colortbl;");
            for (int i = 1; i < colors.Count; i++)
                sb.Append("\\red").Append(colors[i] & 0xFF).Append("\\green").Append((colors[i] >> 8) & 0xFF).Append("\\blue").Append((colors[i] >> 16) & 0xFF).Append(';');
            sb.Append("}\r\n").Append(body).Append('}');
            return sb.ToString();
        }

        private void RtfPara(StringBuilder sb, Para p, List<string> fonts, List<int> colors, bool inTable)
        {
            sb.Append("\\pard").Append(inTable ? "\\intbl" : "").Append(p.PageBreakBefore ? "\\pagebb" : "");
            // Headings carry only an outline level, not a heading style, so their look is set per
            // run below.
            if (p.Heading > 0) sb.Append("\\outlinelevel").Append(p.Heading - 1);
            sb.Append(p.Align == 1 ? "\\qc" : p.Align == 2 ? "\\qr" : p.Align == 3 ? "\\qj" : "\\ql").Append(' ');
            if (p.Toc)
                foreach (Para h in Headings()) sb.Append(RtfText(h.Text)).Append("\\line ");
            foreach (Run r in p.Runs)
            {
                if (r.Picture != null) { RtfPicture(sb, r); continue; }
                int f = fonts.IndexOf(r.Format.FontFarEast);
                if (f < 0) { fonts.Add(r.Format.FontFarEast); f = fonts.Count - 1; }
                // Color 0 finds entry 0, the table's automatic colour, so black is written as
                // automatic here too.
                int c = colors.IndexOf(r.Format.Color);
                if (c < 0) { colors.Add(r.Format.Color); c = colors.Count - 1; }
                // A heading run is bold and at least 18 - 2 x level points: 16 for level 1 and 12
                // for level 3, while a 20-point run stays at 20.
                float size = p.Heading > 0 ? Math.Max(r.Format.Size, 18 - 2 * p.Heading) : r.Format.Size;
                sb.Append("{\\f").Append(f).Append("\\fs").Append((int)Math.Round(size * 2)).Append("\\cf").Append(c)
                  .Append(r.Format.Bold || p.Heading > 0 ? "\\b" : "").Append(r.Format.Italic ? "\\i" : "").Append(r.Format.Underline ? "\\ul" : "")
                  .Append(r.Format.Superscript ? "\\super" : r.Format.Subscript ? "\\sub" : "").Append(' ')
                  .Append(RtfText(r.Text).Replace("\n", "\\line ")).Append('}');
            }
        }

        private static void RtfPicture(StringBuilder sb, Run r)
        {
            byte[] png;
            int w, h;
            // An image System.Drawing can't read is left out of the RTF without notice, where Word
            // keeps it.
            try
            {
                using (var img = Image.FromStream(new MemoryStream(r.Picture)))
                using (var bmp = new Bitmap(img))
                using (var ms = new MemoryStream())
                {
                    bmp.Save(ms, ImageFormat.Png);
                    png = ms.ToArray();
                    w = bmp.Width; h = bmp.Height;
                }
            }
            catch (ArgumentException) { return; }
            sb.Append("{\\pict\\pngblip\\picw").Append(w).Append("\\pich").Append(h)
              .Append("\\picwgoal").Append(Twips(r.Width)).Append("\\pichgoal").Append(Twips(r.Height)).Append("\r\n");
            foreach (byte x in png) sb.Append(x.ToString("x2"));
            sb.Append('}');
        }

        private static string RtfText(string s)
        {
            var sb = new StringBuilder();
            foreach (char ch in s)
            {
                if (ch == '\\' || ch == '{' || ch == '}') sb.Append('\\').Append(ch);
                else if (ch == '\t') sb.Append("\\tab ");
                else if (ch < 128) sb.Append(ch);
                else sb.Append("\\u").Append((short)ch).Append('?');
            }
            return sb.ToString();
        }

        private static int Twips(float points) { return (int)Math.Round(points * 20); }

        private static string HexColor(int ole)
        {
            return (ole & 0xFF).ToString("X2") + ((ole >> 8) & 0xFF).ToString("X2") + ((ole >> 16) & 0xFF).ToString("X2");
        }
    }
}
