// Stand-in for TX Text Control's TextControl (namespace TXTextControl), built on RichTextBox.
// The control keeps its own document (characters with their font and paragraph format, images,
// tables, header/footer) and its own caret; the RichTextBox underneath shows the document, redrawn
// from RTF when the program is idle (Mono's RichTextBox is slow to format piece by piece), and its
// edits by the user are taken back into the document. Save writes the document, so RTF written here
// keeps Chinese text, sizes, colours, alignment, indents, line spacing, pictures and tables even
// where Mono's RichTextBox cannot. The control's own binary formats
// (StreamType/BinaryStreamType InternalFormat and InternalUnicodeFormat) are kept as RTF.
// Tables are shown as text (a row per line, cells split by tabs) and saved as RTF tables.
// WordprocessingML (.docx) is read as its paragraphs' text only, and written with its paragraphs and
// tables (Docx.cs).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace TXTextControl
{
    /// <summary>Character and paragraph format of one character. Sizes and offsets in twips.</summary>
    internal sealed class CharFormat
    {
        public string FontName = "Arial";
        public int FontSize = 200;
        public bool Bold, Italic;
        public FontUnderlineStyle Underline = FontUnderlineStyle.None;
        public Color ForeColor = Color.Black;
        public int Baseline;
        public HorizontalAlignment Alignment = HorizontalAlignment.Left;
        public int LeftIndent;
        public int LineSpacing = 100;
        public Image Image;

        public CharFormat Clone() { var c = (CharFormat)MemberwiseClone(); c.Image = null; return c; }

        public bool SameRun(CharFormat o) =>
            o != null && Image == null && o.Image == null && FontName == o.FontName && FontSize == o.FontSize &&
            Bold == o.Bold && Italic == o.Italic && Underline == o.Underline && ForeColor.ToArgb() == o.ForeColor.ToArgb() &&
            Baseline == o.Baseline;

        public bool SamePara(CharFormat o) =>
            Alignment == o.Alignment && LeftIndent == o.LeftIndent && LineSpacing == o.LineSpacing;
    }

    public class TextControl : RichTextBox
    {
        internal readonly StringBuilder Doc = new StringBuilder();
        internal readonly List<CharFormat> Formats = new List<CharFormat>();
        internal CharFormat Pending = new CharFormat();
        private bool _internal, _viewDirty;
        private int _caret, _selLen;
        private readonly Selection _selection;
        private readonly TableCollection _tables;
        private readonly ImageCollection _images;
        private readonly SectionCollection _sections;
        private EditMode _editMode = EditMode.Edit;
        private StatusBar _statusBar;

        public TextControl()
        {
            _selection = new Selection(this);
            _tables = new TableCollection(this);
            _images = new ImageCollection(this);
            _sections = new SectionCollection(this);
            Pending.FontName = base.Font.Name;
            Pending.FontSize = (int)Math.Round(base.Font.SizeInPoints * 20);
            HideSelection = false;
        }

        public event EventHandler Changed;
        public event EventHandler InputPositionChanged;
        public event EventHandler<HeaderFooterEventArgs> HeaderFooterActivated;
        public event EventHandler<HeaderFooterEventArgs> HeaderFooterDeactivated;

        public Selection Selection => _selection;
        public TableCollection Tables => _tables;
        public ImageCollection Images => _images;
        public SectionCollection Sections => _sections;
        public PageMargins PageMargins { get; } = new PageMargins();
        public Size PageSize { get; set; } = new Size(11906, 16838);
        /// <summary>
        /// ViewMode is only stored: the RichTextBox view never changes with it, whereas TX Text
        /// Control redraws the document in the chosen mode.
        /// </summary>
        public ViewMode ViewMode { get; set; } = ViewMode.PageView;
        public bool AllowDrag { get; set; }
        public bool DocumentTargetMarkers { get; set; }
        public FontSettings FontSettings { get; } = new FontSettings();
        public List<HypertextLink> HypertextLinks { get; } = new List<HypertextLink>();
        public List<DocumentLink> DocumentLinks { get; } = new List<DocumentLink>();
        public ButtonBar ButtonBar { get; set; }
        public RulerBar RulerBar { get; set; }
        public RulerBar VerticalRulerBar { get; set; }
        public new BorderStyle BorderStyle
        {
            get => (BorderStyle)base.BorderStyle;
            set => base.BorderStyle = value == BorderStyle.None ? System.Windows.Forms.BorderStyle.None
                : value == BorderStyle.Fixed3D ? System.Windows.Forms.BorderStyle.Fixed3D : System.Windows.Forms.BorderStyle.FixedSingle;
        }

        public StatusBar StatusBar
        {
            get => _statusBar;
            set { _statusBar = value; UpdateStatusBar(); }
        }

        public EditMode EditMode
        {
            get => _editMode;
            set { _editMode = value; base.ReadOnly = value != EditMode.Edit; }
        }

        /// <summary>Baseline offset (twips) of text typed next.</summary>
        public int Baseline
        {
            get => Pending.Baseline;
            set => Pending.Baseline = value;
        }

        public InputPosition InputPosition
        {
            get => new InputPosition(_caret);
            set => SetCaret(value.TextPosition, 0);
        }

        /// <summary>Paragraph format at the caret (the selection's).</summary>
        public ParagraphFormat ParagraphFormat => _selection.ParagraphFormat;

        /// <summary>Font dialog for the selection.</summary>
        public DialogResult FontDialog()
        {
            // The standard Windows Forms font dialog is shown instead of TX Text Control's own.
            // Double underline and baseline can't be chosen in it, and any underline it returns
            // becomes Single.
            var cur = _selection.Current;
            var style = (cur.Bold ? FontStyle.Bold : 0) | (cur.Italic ? FontStyle.Italic : 0) | (cur.Underline != FontUnderlineStyle.None ? FontStyle.Underline : 0);
            using (var dlg = new System.Windows.Forms.FontDialog { ShowColor = true, Color = cur.ForeColor,
                Font = new Font(cur.FontName ?? "Arial", Math.Max(1f, cur.FontSize / 20f), style) })
            {
                var r = dlg.ShowDialog();
                if (r != DialogResult.OK) return r;
                var f = dlg.Font;
                _selection.FontName = f.Name;
                _selection.FontSize = (int)Math.Round(f.SizeInPoints * 20);
                _selection.Bold = f.Bold;
                _selection.Italic = f.Italic;
                _selection.Underline = f.Underline ? FontUnderlineStyle.Single : FontUnderlineStyle.None;
                _selection.ForeColor = dlg.Color;
                return r;
            }
        }

        /// <summary>Dialog for alignment, left indent (twips) and line spacing (percent) of the selection.</summary>
        public DialogResult ParagraphFormatDialog()
        {
            // A small form with only alignment, left indent and line spacing is shown instead of
            // TX Text Control's paragraph dialog, which offers more paragraph settings.
            var pf = _selection.ParagraphFormat;
            using (var dlg = new Form { Text = "Paragraph", FormBorderStyle = FormBorderStyle.FixedDialog, ClientSize = new Size(260, 130), MinimizeBox = false, MaximizeBox = false, StartPosition = FormStartPosition.CenterParent })
            {
                var align = new ComboBox { DropDownStyle = ComboBoxStyle.DropDownList, Left = 110, Top = 10, Width = 130 };
                align.Items.AddRange(new object[] { HorizontalAlignment.Left, HorizontalAlignment.Right, HorizontalAlignment.Center, HorizontalAlignment.Justify });
                align.SelectedItem = pf.Alignment;
                var indent = new NumericUpDown { Left = 110, Top = 40, Width = 130, Maximum = 20000, Value = Math.Max(0, Math.Min(20000, pf.LeftIndent)) };
                var spacing = new NumericUpDown { Left = 110, Top = 70, Width = 130, Minimum = 50, Maximum = 500, Value = Math.Max(50, Math.Min(500, pf.LineSpacing)) };
                var ok = new System.Windows.Forms.Button { Text = "OK", DialogResult = DialogResult.OK, Left = 90, Top = 100 };
                var cancel = new System.Windows.Forms.Button { Text = "Cancel", DialogResult = DialogResult.Cancel, Left = 170, Top = 100, Width = 70 };
                dlg.Controls.AddRange(new Control[] {
                    new Label { Text = "Alignment", Left = 10, Top = 13 }, align,
                    new Label { Text = "Left indent", Left = 10, Top = 43 }, indent,
                    new Label { Text = "Line spacing %", Left = 10, Top = 73 }, spacing, ok, cancel });
                dlg.AcceptButton = ok; dlg.CancelButton = cancel;
                var r = dlg.ShowDialog(this);
                if (r != DialogResult.OK) return r;
                if (align.SelectedItem != null) pf.Alignment = (HorizontalAlignment)align.SelectedItem;
                pf.LeftIndent = (int)indent.Value;
                pf.LineSpacing = (int)spacing.Value;
                return r;
            }
        }

        public bool CanCopy => _selLen > 0;
        public bool CanPaste => Clipboard.ContainsText();

        public override string Text
        {
            get => Doc.ToString();
            set
            {
                // the body only: header and footer stay
                _tables.Items.Clear();
                InsertAt(0, Doc.Length, value ?? "", Pending);
                SetCaret(0, 0);
            }
        }

        /// <summary>Clears text, tables, images and header/footer.</summary>
        public void ResetContents()
        {
            Doc.Clear(); Formats.Clear(); _tables.Items.Clear();
            _sections.Reset();
            _caret = _selLen = 0;
            MarkViewDirty();
        }

        public new void Clear()
        {
            if (_selLen > 0) ReplaceSelection("");
            else ResetContents();
        }

        // ----- document editing -----

        internal void ReplaceSelection(string text)
        {
            InsertAt(_caret, _selLen, text, Pending);
        }

        internal static string Normalize(string s) => (s ?? "").Replace("\r\n", "\n").Replace('\r', '\n');

        /// <summary>Replaces [start, start+len) with text in format fmt, in the document and the view.</summary>
        internal void InsertAt(int start, int len, string text, CharFormat fmt, Image image = null)
        {
            text = Normalize(text);
            start = Math.Max(0, Math.Min(start, Doc.Length));
            len = Math.Max(0, Math.Min(len, Doc.Length - start));
            Doc.Remove(start, len); Formats.RemoveRange(start, len);
            Doc.Insert(start, text);
            for (int i = 0; i < text.Length; i++)
            {
                var f = fmt.Clone();
                if (image != null) f.Image = image;
                Formats.Insert(start + i, f);
            }
            _tables.Shift(start, len, text.Length);
            _caret = start + text.Length; _selLen = 0;
            MarkViewDirty();
            Changed?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>Sets a format property on a range of characters.</summary>
        internal void FormatRange(int start, int len, Action<CharFormat> change)
        {
            for (int i = start; i < start + len && i < Formats.Count; i++)
            {
                var f = Formats[i].Clone(); f.Image = Formats[i].Image; change(f); Formats[i] = f;
            }
            if (len > 0) MarkViewDirty();
        }

        /// <summary>Selects text of the document (the caret when length is 0).</summary>
        public new void Select(int start, int length) => SetCaret(start, length);

        internal int CaretStart => _caret;
        internal int CaretLength => _selLen;

        internal void SetCaret(int start, int length)
        {
            _caret = Math.Max(0, Math.Min(start, Doc.Length));
            _selLen = Math.Max(0, Math.Min(length, Doc.Length - _caret));
            if (_viewDirty || !IsHandleCreated) return;
            _internal = true;
            try { base.Select(_caret, _selLen); } finally { _internal = false; }
        }

        private void MarkViewDirty()
        {
            if (_viewDirty) return;
            _viewDirty = true;
            Application.Idle += OnIdle;
        }

        private void OnIdle(object sender, EventArgs e)
        {
            Application.Idle -= OnIdle;
            if (!IsDisposed) RefreshView();
        }

        /// <summary>Shows the document in the RichTextBox (plain text where the view's RTF reading
        /// does not give the same text).</summary>
        internal void RefreshView()
        {
            if (!_viewDirty) return;
            _viewDirty = false;
            Application.Idle -= OnIdle;
            _internal = true;
            try
            {
                string text = Doc.ToString();
                try { base.Rtf = RtfWriter.WriteView(this); } catch (Exception) { base.Text = text; }
                if ((base.Text ?? "") != text) base.Text = text;
                base.Select(_caret, _selLen);
            }
            finally { _internal = false; }
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (Doc.Length > 0) { _viewDirty = true; RefreshView(); }
        }

        protected override void Dispose(bool disposing)
        {
            Application.Idle -= OnIdle;
            base.Dispose(disposing);
        }

        /// <summary>Takes edits made in the view (typing, paste, undo) into the document: the changed
        /// middle part gets the format of the character before it.</summary>
        private void SyncFromView()
        {
            if (_viewDirty) return;
            string now = base.Text ?? "", old = Doc.ToString();
            int p = 0;
            while (p < now.Length && p < old.Length && now[p] == old[p]) p++;
            int s = 0;
            while (s < now.Length - p && s < old.Length - p && now[now.Length - 1 - s] == old[old.Length - 1 - s]) s++;
            int oldLen = old.Length - p - s;
            string ins = now.Substring(p, now.Length - p - s);
            var fmt = p > 0 ? Formats[p - 1] : Pending;
            Doc.Remove(p, oldLen); Formats.RemoveRange(p, oldLen);
            Doc.Insert(p, ins);
            for (int i = 0; i < ins.Length; i++) Formats.Insert(p + i, fmt.Clone());
            _tables.Shift(p, oldLen, ins.Length);
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (_internal) return;
            SyncFromView();
            Changed?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            if (Doc.Length > 0) return;
            Pending.FontName = Font.Name;
            Pending.FontSize = (int)Math.Round(Font.SizeInPoints * 20);
        }

        protected override void OnSelectionChanged(EventArgs e)
        {
            base.OnSelectionChanged(e);
            if (_internal || _viewDirty) return;
            _caret = base.SelectionStart; _selLen = base.SelectionLength;
            int p = _caret;
            if (p > 0 && p <= Formats.Count && Formats[p - 1].Image == null) Pending = Formats[p - 1].Clone();
            UpdateStatusBar();
            InputPositionChanged?.Invoke(this, EventArgs.Empty);
        }

        private void UpdateStatusBar()
        {
            if (_statusBar == null) return;
            string before = Doc.ToString(0, Math.Min(_caret, Doc.Length));
            int line = before.Split('\n').Length;
            int col = before.Length - before.LastIndexOf('\n');
            _statusBar.Show(line, col);
        }

        internal void RaiseHeaderFooter(HeaderFooter hf, bool activated)
        {
            var e = new HeaderFooterEventArgs(hf);
            if (activated) HeaderFooterActivated?.Invoke(this, e); else HeaderFooterDeactivated?.Invoke(this, e);
        }

        // ----- load and save -----

        public void Load(string fileName, StreamType streamType) => Load(fileName, streamType, null);

        public void Load(string fileName, StreamType streamType, LoadSettings settings)
        {
            // Of LoadSettings only LoadedFile and LoadedStreamType are written back.
            // PDFImportSettings and CssFileName are never read, while TX Text Control applies them
            // when importing.
            byte[] data = File.ReadAllBytes(fileName);
            LoadData(data, streamType);
            if (settings != null) { settings.LoadedFile = fileName; settings.LoadedStreamType = streamType; }
        }

        public void Load(byte[] data, BinaryStreamType streamType)
        {
            // MSWord and WordprocessingML bytes throw here, and every other type is read as RTF.
            // TX Text Control loads Word documents from a byte array.
            if (streamType == BinaryStreamType.MSWord || streamType == BinaryStreamType.WordprocessingML)
                throw new NotSupportedException("Word formats are not read by this text control.");
            LoadData(data, StreamType.RichTextFormat);
        }

        /// <summary>Asks for a file of the given types and loads it.</summary>
        public DialogResult Load(StreamType streamTypes, LoadSettings settings)
        {
            using (var dlg = new OpenFileDialog { Filter = FileFilter(streamTypes) })
            {
                var r = dlg.ShowDialog();
                if (r == DialogResult.OK) Load(dlg.FileName, TypeOfFile(dlg.FileName), settings);
                return r;
            }
        }

        /// <summary>Inserts a file of the given types, chosen in a dialog, at the end of the text.</summary>
        public void Append(StreamType streamTypes, LoadSettings settings, AppendSettings appendSettings)
        {
            using (var dlg = new OpenFileDialog { Filter = FileFilter(streamTypes) })
            {
                if (dlg.ShowDialog() != DialogResult.OK) return;
                Append(dlg.FileName, TypeOfFile(dlg.FileName), appendSettings);
                if (settings != null) { settings.LoadedFile = dlg.FileName; settings.LoadedStreamType = TypeOfFile(dlg.FileName); }
            }
        }

        private void Append(string fileName, StreamType streamType, AppendSettings appendSettings)
        {
            byte[] data = File.ReadAllBytes(fileName);
            int at = Doc.Length;
            // Only StartWithNewParagraph is acted on. StartWithNewSection adds no section break
            // here, unlike in TX Text Control.
            if ((appendSettings & AppendSettings.StartWithNewParagraph) != 0 && at > 0 && Doc[at - 1] != '\n')
                InsertAt(at++, 0, "\n", Pending);
            AppendData(data, streamType, at);
        }

        public void Save(string fileName, StreamType streamType) => Save(fileName, streamType, null);

        public void Save(string fileName, StreamType streamType, SaveSettings settings)
        {
            // Only SavedFile and SavedStreamType of SaveSettings are set. CssSaveMode,
            // CssFileName, the passwords and DocumentAccessPermissions are ignored, while TX Text
            // Control uses them for CSS output and PDF protection.
            File.WriteAllBytes(fileName, SaveData(streamType));
            if (settings != null) { settings.SavedFile = fileName; settings.SavedStreamType = streamType; }
        }

        public void Save(out byte[] data, BinaryStreamType streamType)
        {
            // Word formats throw, and every other type is saved as RTF. TX Text Control can also
            // write MSWord and WordprocessingML to a byte array.
            if (streamType == BinaryStreamType.MSWord || streamType == BinaryStreamType.WordprocessingML)
                throw new NotSupportedException("Word formats are not written by this text control.");
            data = SaveData(StreamType.RichTextFormat);
        }

        /// <summary>Asks for a file name and type and saves.</summary>
        public DialogResult Save(StreamType streamTypes, SaveSettings settings)
        {
            using (var dlg = new SaveFileDialog { Filter = FileFilter(streamTypes) })
            {
                var r = dlg.ShowDialog();
                if (r == DialogResult.OK) Save(dlg.FileName, TypeOfFile(dlg.FileName), settings);
                return r;
            }
        }

        /// <summary>Asks for a file and saves the text as RTF or plain text; 1 when saved, 0 when cancelled.</summary>
        public int Save() => Save(StreamType.RichTextFormat | StreamType.PlainText, null) == DialogResult.OK ? 1 : 0;

        internal byte[] SaveData(StreamType t)
        {
            switch (t)
            {
                case StreamType.RichTextFormat:
                case StreamType.InternalFormat:
                case StreamType.InternalUnicodeFormat:
                    return Encoding.ASCII.GetBytes(RtfWriter.Write(this));
                case StreamType.PlainText:
                    return Encoding.UTF8.GetBytes(Doc.ToString().Replace("\n", "\r\n"));
                case StreamType.PlainAnsiText:
                    return Encoding.Default.GetBytes(Doc.ToString().Replace("\n", "\r\n"));
                // HTML is written as one p element per paragraph of plain text, with no fonts,
                // colours, pictures or tables, unlike TX Text Control's HTML export, which keeps
                // formatting.
                case StreamType.HTMLFormat:
                    return Encoding.UTF8.GetBytes(HtmlText());
                case StreamType.WordprocessingML:
                    return DocxWriter.Write(this);
                // AdobePDF, AdobePDFA and MSWord throw here, although TX Text Control can save
                // them.
                default:
                    throw new NotSupportedException("This text control saves RTF, plain text, HTML and WordprocessingML only, not " + t + ".");
            }
        }

        private void LoadData(byte[] data, StreamType t)
        {
            ResetContents();
            AppendData(data, t, 0);
            SetCaret(0, 0);
        }

        private void AppendData(byte[] data, StreamType t, int at)
        {
            switch (t)
            {
                case StreamType.RichTextFormat:
                case StreamType.InternalFormat:
                case StreamType.InternalUnicodeFormat:
                    string rtf = Encoding.GetEncoding(28591).GetString(data);
                    if (!rtf.TrimStart().StartsWith("{\\rtf", StringComparison.Ordinal))
                        throw new FormatException("The data is not RTF (this text control keeps its own format as RTF).");
                    new RtfReader(this, at).Read(rtf);
                    break;
                case StreamType.PlainText:
                case StreamType.PlainAnsiText:
                    InsertAt(at, 0, DecodeText(data), Pending);
                    break;
                case StreamType.WordprocessingML:
                    // The paragraphs' text, read through DocumentFormat.OpenXml; Word formatting is not kept.
                    using (var doc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(new MemoryStream(data), false))
                    {
                        var text = new StringBuilder();
                        foreach (var p in doc.MainDocumentPart.Document.Body.Descendants<DocumentFormat.OpenXml.Wordprocessing.Paragraph>())
                            text.Append(p.InnerText).Append('\n');
                        InsertAt(at, 0, text.ToString(), Pending);
                    }
                    break;
                // HTMLFormat, MSWord and AdobePDF can't be loaded here, unlike in TX Text Control.
                default:
                    throw new NotSupportedException("This text control reads RTF, plain text and WordprocessingML only, not " + t + ".");
            }
        }

        private static string DecodeText(byte[] data)
        {
            try { return new UTF8Encoding(false, true).GetString(data).TrimStart('\uFEFF'); }
            catch (DecoderFallbackException) { return Encoding.Default.GetString(data); }
        }

        private string HtmlText()
        {
            var sb = new StringBuilder("<html><head><meta charset=\"utf-8\"></head><body>\n");
            foreach (var para in Doc.ToString().Split('\n'))
                sb.Append("<p>").Append(System.Net.WebUtility.HtmlEncode(para).Replace("\t", "&emsp;")).Append("</p>\n");
            return sb.Append("</body></html>\n").ToString();
        }

        private static string FileFilter(StreamType types)
        {
            var parts = new List<string>();
            if ((types & StreamType.RichTextFormat) != 0) parts.Add("Rich Text (*.rtf)|*.rtf");
            if ((types & (StreamType.InternalFormat | StreamType.InternalUnicodeFormat)) != 0) parts.Add("Text Control (*.tx)|*.tx");
            if ((types & (StreamType.PlainText | StreamType.PlainAnsiText)) != 0) parts.Add("Text (*.txt)|*.txt");
            if ((types & StreamType.HTMLFormat) != 0) parts.Add("HTML (*.htm;*.html)|*.htm;*.html");
            parts.Add("*.*|*.*");
            return string.Join("|", parts);
        }

        private static StreamType TypeOfFile(string fileName)
        {
            switch (Path.GetExtension(fileName).ToLowerInvariant())
            {
                case ".txt": return StreamType.PlainText;
                case ".htm": case ".html": return StreamType.HTMLFormat;
                case ".tx": return StreamType.InternalUnicodeFormat;
                default: return StreamType.RichTextFormat;
            }
        }

        /// <summary>Prints the text, a page at a time, with the control's font.</summary>
        public void Print(string docName)
        {
            // Prints plain lines in the control's font within the printer's default margins, not
            // PageMargins. Character formats, tables, header and footer are left out, and each
            // picture is drawn as a space, whereas TX Text Control prints the formatted pages.
            using (var doc = new System.Drawing.Printing.PrintDocument { DocumentName = docName ?? "" })
            {
                string[] lines = Doc.ToString().Split('\n');
                int next = 0;
                doc.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top, h = Font.GetHeight(e.Graphics);
                    while (next < lines.Length && y + h <= e.MarginBounds.Bottom)
                    {
                        e.Graphics.DrawString(lines[next++].Replace('\uFFFC', ' '), Font, Brushes.Black, e.MarginBounds.Left, y);
                        y += h;
                    }
                    e.HasMorePages = next < lines.Length;
                };
                doc.Print();
            }
        }
    }

    /// <summary>The text selection (caret when empty) and the format of text written next.</summary>
    public class Selection
    {
        private readonly TextControl _tx;
        internal Selection(TextControl tx) { _tx = tx; ParagraphFormat = new ParagraphFormat(this); }

        public ParagraphFormat ParagraphFormat { get; }

        public int Start { get => _tx.CaretStart; set => _tx.SetCaret(value, 0); }
        public int Length { get => _tx.CaretLength; set => _tx.SetCaret(_tx.CaretStart, value); }

        public string Text
        {
            get => _tx.Doc.ToString(Start, Math.Min(Length, _tx.Doc.Length - Start));
            set => _tx.ReplaceSelection(value);
        }

        internal CharFormat Current => Length > 0 && Start < _tx.Formats.Count ? _tx.Formats[Start] : _tx.Pending;

        internal void Change(Action<CharFormat> change)
        {
            var p = _tx.Pending.Clone(); change(p); _tx.Pending = p;
            if (Length > 0) _tx.FormatRange(Start, Length, change);
        }

        public string FontName { get => Current.FontName; set => Change(f => f.FontName = value); }
        /// <summary>Font size in twips.</summary>
        public int FontSize { get => Current.FontSize; set => Change(f => f.FontSize = value); }
        public bool Bold { get => Current.Bold; set => Change(f => f.Bold = value); }
        public bool Italic { get => Current.Italic; set => Change(f => f.Italic = value); }
        public FontUnderlineStyle Underline { get => Current.Underline; set => Change(f => f.Underline = value); }
        public Color ForeColor { get => Current.ForeColor; set => Change(f => f.ForeColor = value); }
        /// <summary>Baseline offset in twips (positive raises the text).</summary>
        public int Baseline { get => Current.Baseline; set => Change(f => f.Baseline = value); }
    }

    /// <summary>Paragraph format of the selection. Indents in twips, line spacing in percent.</summary>
    public class ParagraphFormat
    {
        private readonly Selection _sel;
        internal ParagraphFormat(Selection sel) { _sel = sel; }

        public HorizontalAlignment Alignment
        {
            get => _sel.Current.Alignment;
            set => _sel.Change(f => f.Alignment = value == 0 ? HorizontalAlignment.Left : value);
        }
        public int LeftIndent { get => _sel.Current.LeftIndent; set => _sel.Change(f => f.LeftIndent = value); }
        public int LineSpacing { get => _sel.Current.LineSpacing; set => _sel.Change(f => f.LineSpacing = value <= 0 ? 100 : value); }
    }
}
