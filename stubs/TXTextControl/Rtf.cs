// Part of the TX Text Control stand-in (namespace TXTextControl): writes the stand-in TextControl's
// document as RTF and reads RTF back into it (text, fonts, sizes, bold/italic/underline, colours,
// super/subscript, alignment, indent, line spacing, PNG/JPEG pictures, header, tables as text).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Text;

namespace TXTextControl
{
    internal static class RtfWriter
    {
        public static string Write(TextControl tx) => Write(tx, false);

        /// <summary>RTF for the control's own view: the body only, tables as tab-separated lines,
        /// pictures as one placeholder character each, so the view's text matches the document.</summary>
        public static string WriteView(TextControl tx) => Write(tx, true);

        private static string Write(TextControl tx, bool view)
        {
            var fonts = new List<string> { "Arial" };
            var colors = new List<int> { Color.Black.ToArgb() };
            var body = new StringBuilder();
            var header = tx.Sections.First.HeadersAndFooters.Items;
            foreach (var hf in view ? new List<HeaderFooter>() : header)
            {
                string kw = hf.Type == HeaderFooterType.Footer ? "footer" : hf.Type == HeaderFooterType.FirstPageHeader ? "headerf"
                    : hf.Type == HeaderFooterType.FirstPageFooter ? "footerf" : "header";
                body.Append("{\\").Append(kw).Append(' ');
                WriteBody(hf.Body, body, fonts, colors, false);
                body.Append("}\r\n");
            }
            WriteBody(tx, body, fonts, colors, view);

            var sb = new StringBuilder();
            sb.Append("{\\rtf1\\ansi\\ansicpg936\\deff0\\uc1{\\fonttbl");
            for (int i = 0; i < fonts.Count; i++)
                sb.Append("{\\f").Append(i).Append("\\fnil\\fcharset134 ").Append(Escape(fonts[i], false)).Append(";}");
            sb.Append("}\r\n{\\colortbl;");
            foreach (int argb in colors)
            {
                var c = Color.FromArgb(argb);
                sb.Append("\\red").Append(c.R).Append("\\green").Append(c.G).Append("\\blue").Append(c.B).Append(';');
            }
            sb.Append("}\r\n");
            sb.Append("\\paperw").Append(tx.PageSize.Width).Append("\\paperh").Append(tx.PageSize.Height)
              .Append("\\margl").Append(Twips(tx.PageMargins.Left)).Append("\\margr").Append(Twips(tx.PageMargins.Right))
              .Append("\\margt").Append(Twips(tx.PageMargins.Top)).Append("\\margb").Append(Twips(tx.PageMargins.Bottom)).Append("\r\n");
            sb.Append(body).Append("}\r\n");
            return sb.ToString();
        }

        // Page margins are kept in hundredths of an inch (79 = 2 cm).
        internal static int Twips(double hundredthsInch) => (int)Math.Round(hundredthsInch * 14.4);

        /// <summary>The document in order, for both writers: each table where it starts, and a paragraph
        /// (start, end, its paragraph format, whether a paragraph mark ends it) per line between.</summary>
        internal static void WalkBody(TextControl tx, List<Table> tables, Action<Table> table, Action<int, int, CharFormat, bool> paragraph)
        {
            string text = tx.Doc.ToString();
            int pos = 0;
            while (pos < text.Length)
            {
                var at = tables.FirstOrDefault(t => t.Start == pos);
                if (at != null)
                {
                    table(at);
                    pos = at.Start + at.Length;
                    continue;
                }
                int end = text.IndexOf('\n', pos);
                var next = tables.FirstOrDefault(t => t.Start > pos);
                bool par = true;
                if (end < 0) { end = text.Length; par = false; }
                if (next != null && next.Start <= end) { end = next.Start; par = false; }
                paragraph(pos, end, tx.Formats[Math.Min(par ? end : Math.Max(pos, end - 1), tx.Formats.Count - 1)], par);
                pos = par ? end + 1 : end;
            }
        }

        private static void WriteBody(TextControl tx, StringBuilder sb, List<string> fonts, List<int> colors, bool view)
        {
            WalkBody(tx, view ? new List<Table>() : tx.Tables.Items.OrderBy(t => t.Start).ToList(),
                table => WriteTable(tx, table, sb, fonts, colors),
                (start, end, pf, par) =>
                {
                    sb.Append("\\pard").Append(ParaProps(pf));
                    WriteRuns(tx, start, end, sb, fonts, colors, view);
                    sb.Append(par ? "\\par\r\n" : "\r\n");
                });
        }

        private static void WriteTable(TextControl tx, Table t, StringBuilder sb, List<string> fonts, List<int> colors)
        {
            for (int r = 0; r < t.Rows; r++)
            {
                sb.Append("\\trowd\\trgaph108\\trleft").Append(t.Columns.Left);
                int x = t.Columns.Left;
                for (int c = 0; c < t.Cols; c++)
                {
                    var f = t.Columns.Formats[r, c];
                    if (f != null)
                    {
                        if (f.TopBorderWidth > 0) sb.Append("\\clbrdrt\\brdrs\\brdrw").Append(f.TopBorderWidth * 15);
                        if (f.LeftBorderWidth > 0) sb.Append("\\clbrdrl\\brdrs\\brdrw").Append(f.LeftBorderWidth * 15);
                        if (f.BottomBorderWidth > 0) sb.Append("\\clbrdrb\\brdrs\\brdrw").Append(f.BottomBorderWidth * 15);
                        if (f.RightBorderWidth > 0) sb.Append("\\clbrdrr\\brdrs\\brdrw").Append(f.RightBorderWidth * 15);
                    }
                    x += t.Columns.Widths[c];
                    sb.Append("\\cellx").Append(x);
                }
                sb.Append("\r\n");
                for (int c = 0; c < t.Cols; c++)
                {
                    int s = t.CellStart(r, c), e = s + t.Len[r, c];
                    var pf = tx.Formats[Math.Min(e, tx.Formats.Count - 1)];
                    sb.Append("\\pard\\intbl").Append(ParaProps(pf));
                    WriteRuns(tx, s, e, sb, fonts, colors, false);
                    sb.Append("\\cell\r\n");
                }
                sb.Append("\\row\r\n");
            }
            sb.Append("\\pard\r\n");
        }

        private static string ParaProps(CharFormat f)
        {
            var sb = new StringBuilder();
            sb.Append(f.Alignment == HorizontalAlignment.Center ? "\\qc" : f.Alignment == HorizontalAlignment.Right ? "\\qr"
                : f.Alignment == HorizontalAlignment.Justify ? "\\qj" : "\\ql");
            if (f.LeftIndent != 0) sb.Append("\\li").Append(f.LeftIndent);
            if (f.LineSpacing != 100) sb.Append("\\sl").Append(240 * f.LineSpacing / 100).Append("\\slmult1");
            return sb.Append(' ').ToString();
        }

        private static void WriteRuns(TextControl tx, int start, int end, StringBuilder sb, List<string> fonts, List<int> colors, bool view)
        {
            int i = start;
            while (i < end)
            {
                var f = tx.Formats[i];
                if (f.Image != null && !view) { WritePicture(f.Image, sb); i++; continue; }
                int j = i + 1;
                while (j < end && tx.Formats[j].SameRun(f)) j++;
                int fi = fonts.IndexOf(f.FontName ?? "Arial"); if (fi < 0) { fonts.Add(f.FontName ?? "Arial"); fi = fonts.Count - 1; }
                int ci = colors.IndexOf(f.ForeColor.ToArgb()); if (ci < 0) { colors.Add(f.ForeColor.ToArgb()); ci = colors.Count - 1; }
                sb.Append("{\\f").Append(fi).Append("\\fs").Append(Math.Max(2, f.FontSize / 10)).Append("\\cf").Append(ci + 1);
                if (f.Bold) sb.Append("\\b");
                if (f.Italic) sb.Append("\\i");
                if (f.Underline == FontUnderlineStyle.Single) sb.Append("\\ul");
                else if (f.Underline == FontUnderlineStyle.Doubled) sb.Append("\\uldb");
                // the view leaves raised and lowered text on the line (Mono's RichTextBox lays out
                // character offsets wrongly)
                if (f.Baseline > 0 && !view) sb.Append("\\up").Append(f.Baseline / 10);
                else if (f.Baseline < 0 && !view) sb.Append("\\dn").Append(-f.Baseline / 10);
                sb.Append(' ').Append(Escape(tx.Doc.ToString(i, j - i), true)).Append('}');
                i = j;
            }
        }

        private static void WritePicture(Image img, StringBuilder sb)
        {
            var tw = img.Twips;
            sb.Append("{\\pict\\pngblip\\picw").Append(img.Pixels.Width).Append("\\pich").Append(img.Pixels.Height)
              .Append("\\picwgoal").Append(img.Pixels.Width * 15).Append("\\pichgoal").Append(img.Pixels.Height * 15)
              .Append("\\picscalex").Append(img.HorizontalScaling).Append("\\picscaley").Append(img.VerticalScaling).Append("\r\n");
            for (int k = 0; k < img.Png.Length; k++)
            {
                sb.Append(img.Png[k].ToString("x2"));
                if (k % 64 == 63) sb.Append("\r\n");
            }
            sb.Append('}');
        }

        internal static string Escape(string s, bool tabs)
        {
            var sb = new StringBuilder();
            foreach (char ch in s)
            {
                if (ch == '\\' || ch == '{' || ch == '}') sb.Append('\\').Append(ch);
                else if (ch == '\t' && tabs) sb.Append("\\tab ");
                else if (ch == '\n') sb.Append("\\line ");
                else if (ch < 0x20) continue;
                else if (ch < 0x80) sb.Append(ch);
                else sb.Append("\\u").Append((short)ch).Append('?');
            }
            return sb.ToString();
        }
    }

    /// <summary>Reads RTF into a TextControl at a position.</summary>
    internal sealed class RtfReader
    {
        private sealed class State
        {
            public CharFormat Fmt;
            public int Skip;          // 0 normal, 1 skip group, 2 picture, 3 header text, 4 font table, 5 colour table
            public int Uc = 1;
            public int Font;
            public bool InTable;
            public State Copy() { var s = (State)MemberwiseClone(); s.Fmt = Fmt.Clone(); return s; }
        }

        private readonly TextControl _tx;
        private int _at;
        private readonly Stack<State> _stack = new Stack<State>();
        private State _st;
        private readonly Dictionary<int, string> _fonts = new Dictionary<int, string>();
        private readonly Dictionary<int, int> _fontCp = new Dictionary<int, int>();
        private readonly List<Color> _colors = new List<Color>();
        private int _codePage = 1252;
        private readonly StringBuilder _run = new StringBuilder();
        private readonly List<byte> _bytes = new List<byte>();
        private StringBuilder _hex, _fontName, _headerText;
        private int _curFont, _r, _g, _b, _picScaleX = 100, _picScaleY = 100;
        private bool _hadColor;
        private readonly StringBuilder _doc = new StringBuilder();
        private readonly List<CharFormat> _fmts = new List<CharFormat>();

        public RtfReader(TextControl tx, int at) { _tx = tx; _at = at; }

        public void Read(string rtf)
        {
            _st = new State { Fmt = _tx.Pending.Clone() };
            _st.Fmt.Baseline = 0;
            int i = 0, n = rtf.Length;
            int skipChars = 0;
            while (i < n)
            {
                char ch = rtf[i];
                if (ch == '{') { Flush(); _stack.Push(_st); _st = _st.Copy(); i++; continue; }
                if (ch == '}') { Flush(); EndGroup(); if (_stack.Count > 0) _st = _stack.Pop(); i++; continue; }
                if (ch == '\r' || ch == '\n') { i++; continue; }
                if (ch == '\\' && i + 1 < n)
                {
                    char c1 = rtf[i + 1];
                    if (char.IsLetter(c1))
                    {
                        int s = i + 1;
                        while (i + 1 < n && char.IsLetter(rtf[i + 1])) i++;
                        string word = rtf.Substring(s, i + 1 - s);
                        i++;
                        int? param = null;
                        int ps = i;
                        if (i < n && (rtf[i] == '-' || char.IsDigit(rtf[i])))
                        {
                            i++;
                            while (i < n && char.IsDigit(rtf[i])) i++;
                            param = int.Parse(rtf.Substring(ps, i - ps), CultureInfo.InvariantCulture);
                        }
                        if (i < n && rtf[i] == ' ') i++;
                        if (skipChars > 0 && word != "u") { skipChars--; continue; }
                        if (word == "u" && param.HasValue)
                        {
                            FlushBytes();
                            AddChar((char)(param.Value < 0 ? param.Value + 65536 : param.Value));
                            skipChars = _st.Uc;
                            continue;
                        }
                        Control(word, param);
                        continue;
                    }
                    if (c1 == '\'' && i + 3 < n)
                    {
                        byte b = byte.Parse(rtf.Substring(i + 2, 2), NumberStyles.HexNumber);
                        i += 4;
                        if (skipChars > 0) { skipChars--; continue; }
                        if (_st.Skip == 0 || _st.Skip == 3 || _st.Skip == 4) _bytes.Add(b);
                        continue;
                    }
                    i += 2;
                    if (c1 == '*') { if (_st.Skip == 0) _st.Skip = 1; continue; }
                    if (skipChars > 0) { skipChars--; continue; }
                    if (c1 == '~') AddChar('\u00A0');
                    else if (c1 == '\\' || c1 == '{' || c1 == '}') AddChar(c1);
                    continue;
                }
                i++;
                if (skipChars > 0) { skipChars--; continue; }
                if (_st.Skip == 2) { if (Uri.IsHexDigit(ch)) _hex.Append(ch); continue; }
                if (_st.Skip == 5) { if (ch == ';') { _colors.Add(_hadColor ? Color.FromArgb(_r, _g, _b) : Color.Black); _r = _g = _b = 0; _hadColor = false; } continue; }
                if (_st.Skip == 4) { if (ch == ';') EndFont(); else { FlushBytesTo(_fontName); _fontName.Append(ch); } continue; }
                AddChar(ch);
            }
            Flush();
            // into the control
            if (_doc.Length > 0)
            {
                _tx.InsertAt(_at, 0, _doc.ToString(), _st.Fmt);
                for (int k = 0; k < _fmts.Count; k++) _tx.Formats[_at + k] = _fmts[k];
                _tx.SetCaret(_at + _doc.Length, 0);
            }
        }

        private void EndFont()
        {
            FlushBytesTo(_fontName);
            _fonts[_curFont] = _fontName.ToString().Trim();
            _fontName.Clear();
        }

        private void EndGroup()
        {
            if (_st.Skip == 2 && (_stack.Count == 0 || _stack.Peek().Skip != 2) && _hex != null)
            {
                var bytes = new byte[_hex.Length / 2];
                for (int k = 0; k < bytes.Length; k++) bytes[k] = byte.Parse(_hex.ToString(2 * k, 2), NumberStyles.HexNumber);
                _hex = null;
                try
                {
                    var img = new Image { HorizontalScaling = _picScaleX, VerticalScaling = _picScaleY };
                    using (var ms = new System.IO.MemoryStream(bytes))
                    using (var bmp = new Bitmap(ms))
                    using (var png = new System.IO.MemoryStream())
                    {
                        img.Pixels = bmp.Size;
                        bmp.Save(png, System.Drawing.Imaging.ImageFormat.Png);
                        img.Png = png.ToArray();
                    }
                    var parent = _stack.Count > 0 ? _stack.Peek() : _st;
                    if (parent.Skip == 0)
                    {
                        var f = parent.Fmt.Clone(); f.Image = img;
                        _doc.Append('\uFFFC'); _fmts.Add(f);
                    }
                }
                catch (ArgumentException) { /* a picture kind that System.Drawing can't read is left out */ }
            }
            if (_st.Skip == 3 && (_stack.Count == 0 || _stack.Peek().Skip != 3) && _headerText != null)
            {
                var hfs = _tx.Sections.First.HeadersAndFooters;
                hfs.Add(HeaderFooterType.Header);
                var hf = hfs.GetItem(HeaderFooterType.Header);
                hf.Body.Text = _headerText.ToString().TrimEnd('\n');
                _headerText = null;
            }
        }

        private void Control(string w, int? p)
        {
            var f = _st.Fmt;
            int v = p ?? 1;
            switch (w)
            {
                case "fonttbl": _st.Skip = 4; _fontName = new StringBuilder(); return;
                case "colortbl": _st.Skip = 5; return;
                case "pict": _st.Skip = 2; _hex = new StringBuilder(); _picScaleX = _picScaleY = 100; return;
                case "header": case "headerr": case "headerl":
                    if (_st.Skip == 0) { Flush(); _st.Skip = 3; _headerText = new StringBuilder(); }
                    return;
                // Footers and the first-page header are skipped, so loading RTF drops them. Any
                // header read under "header", "headerl" or "headerr" becomes the single Header
                // item (see EndGroup). TX Text Control loads each header and footer of the RTF as
                // its own item.
                case "stylesheet": case "info": case "footer": case "footerl": case "footerr": case "footerf": case "headerf":
                case "object": case "listtable": case "listoverridetable": case "themedata": case "colorschememapping":
                case "latentstyles": case "rsidtbl": case "generator": case "xmlnstbl": case "nonshppict": case "fldinst":
                    _st.Skip = 1; return;
                case "shppict": _st.Skip = 0; return;
                case "picscalex": _picScaleX = v; return;
                case "picscaley": _picScaleY = v; return;
                case "ansicpg": _codePage = v; return;
                case "uc": _st.Uc = v; return;
            }
            if (_st.Skip == 5)
            {
                if (w == "red") { _r = v; _hadColor = true; } else if (w == "green") { _g = v; _hadColor = true; } else if (w == "blue") { _b = v; _hadColor = true; }
                return;
            }
            if (_st.Skip == 4)
            {
                if (w == "f") { _curFont = v; _fontName.Clear(); }
                else if (w == "fcharset") _fontCp[_curFont] = CodePageOf(v);
                return;
            }
            if (_st.Skip == 1 || _st.Skip == 2) return;
            switch (w)
            {
                case "par": case "line": AddChar('\n'); break;
                case "tab": AddChar('\t'); break;
                // A cell ends with a tab, and a row's last tab is turned into a line break. An RTF
                // table is therefore read in as tab-separated text, and no Table is added to
                // Tables, while TX Text Control loads it as a table.
                case "cell": AddChar('\t'); break;
                case "row":
                    Flush();
                    if (_doc.Length > 0 && _doc[_doc.Length - 1] == '\t') _doc[_doc.Length - 1] = '\n';
                    break;
                case "pard": Flush(); f.Alignment = HorizontalAlignment.Left; f.LeftIndent = 0; f.LineSpacing = 100; break;
                case "plain": Flush(); f.Bold = f.Italic = false; f.Underline = FontUnderlineStyle.None; f.Baseline = 0; f.FontSize = 240; f.ForeColor = Color.Black; break;
                case "b": Flush(); f.Bold = v != 0; break;
                case "i": Flush(); f.Italic = v != 0; break;
                case "ul": Flush(); f.Underline = v != 0 ? FontUnderlineStyle.Single : FontUnderlineStyle.None; break;
                case "uldb": Flush(); f.Underline = FontUnderlineStyle.Doubled; break;
                case "ulnone": Flush(); f.Underline = FontUnderlineStyle.None; break;
                case "fs": Flush(); f.FontSize = v * 10; break;
                case "f": Flush(); _st.Font = v; if (_fonts.TryGetValue(v, out var name)) f.FontName = name; break;
                case "cf": Flush(); f.ForeColor = v >= 0 && v < _colors.Count ? _colors[v] : Color.Black; break;
                case "up": Flush(); f.Baseline = v * 10; break;
                case "dn": Flush(); f.Baseline = -v * 10; break;
                case "super": Flush(); f.Baseline = f.FontSize / 3; break;
                case "sub": Flush(); f.Baseline = -f.FontSize / 4; break;
                case "nosupersub": Flush(); f.Baseline = 0; break;
                case "ql": Flush(); f.Alignment = HorizontalAlignment.Left; break;
                case "qc": Flush(); f.Alignment = HorizontalAlignment.Center; break;
                case "qr": Flush(); f.Alignment = HorizontalAlignment.Right; break;
                case "qj": Flush(); f.Alignment = HorizontalAlignment.Justify; break;
                case "li": Flush(); f.LeftIndent = v; break;
                case "sl": Flush(); f.LineSpacing = v > 0 ? v * 100 / 240 : 100; break;
            }
        }

        private static int CodePageOf(int charset)
        {
            switch (charset)
            {
                case 134: return 936;
                case 136: return 950;
                case 128: return 932;
                case 129: return 949;
                case 2: return 42;
                default: return 0;
            }
        }

        private void AddChar(char ch)
        {
            FlushBytes();
            if (_st.Skip == 3) { _headerText.Append(ch); return; }
            if (_st.Skip != 0) return;
            _run.Append(ch);
            if (ch == '\n') Flush();
        }

        private Encoding CurrentEncoding()
        {
            int cp = _fontCp.TryGetValue(_st.Font, out int fcp) && fcp != 0 && fcp != 42 ? fcp : _codePage;
            try { return Encoding.GetEncoding(cp); } catch (Exception) { return Encoding.GetEncoding(1252); }
        }

        private void FlushBytes()
        {
            if (_bytes.Count == 0) return;
            string s = CurrentEncoding().GetString(_bytes.ToArray());
            _bytes.Clear();
            foreach (char ch in s) AddChar(ch);
        }

        private void FlushBytesTo(StringBuilder sb)
        {
            if (_bytes.Count == 0) return;
            sb.Append(CurrentEncoding().GetString(_bytes.ToArray()));
            _bytes.Clear();
        }

        private void Flush()
        {
            FlushBytes();
            if (_run.Length == 0) return;
            string s = _run.ToString();
            _run.Clear();
            for (int k = 0; k < s.Length; k++) { _doc.Append(s[k]); _fmts.Add(_st.Fmt.Clone()); }
            // a paragraph's format is what was set when it ended
            if (s.EndsWith("\n"))
            {
                int k = _fmts.Count - 1;
                while (k >= 0 && (k == _fmts.Count - 1 || _doc[k] != '\n'))
                {
                    _fmts[k].Alignment = _st.Fmt.Alignment; _fmts[k].LeftIndent = _st.Fmt.LeftIndent; _fmts[k].LineSpacing = _st.Fmt.LineSpacing;
                    k--;
                }
            }
        }
    }
}
