// Stand-in for Word automation's Selection: an insertion point in a paragraph, a selected table
// cell, or the whole document, with typing, moving, copying and inserting as the code calls them.
using System;
using System.Collections.Generic;

namespace WordAutomation
{
    public class Selection
    {
        private enum Mode { Insert, Cell, Whole }

        private readonly Application app;
        private Document doc;
        private Mode mode;
        private Para para;
        private int offset;
        private TableData table;
        private int row, col;
        internal RunFormat Format = new RunFormat();

        internal Selection(Application app) { this.app = app; }

        public Font Font { get { return new Font(this); } }
        public ParagraphFormat ParagraphFormat { get { return new ParagraphFormat(this); } }
        public InlineShapes InlineShapes { get { return new InlineShapes(this); } }
        public Cells Cells { get { return new Cells(); } }
        public Rows Rows { get { return new Rows(CurrentTable()); } }
        public Tables Tables { get { return new Tables(Doc(), CurrentTable()); } }

        public Range Range
        {
            // Reading Range here first collapses a whole-document or cell selection to an
            // insertion point at its end, and the selection stays collapsed afterwards; in Word,
            // reading Selection.Range leaves the selection unchanged and gives a range covering
            // all of it.
            get { Insertion(); return new Range(para, offset); }
        }

        /// <summary>A paragraph style (Style, its name or a built-in style number) for the current paragraph.</summary>
        public object Style
        {
            get { return new Style(CurrentPara().Heading == 0 ? "正文" : "标题 " + CurrentPara().Heading); }
            set
            {
                CurrentPara().Heading = WordAutomation.Style.Level(value);
                Format = new RunFormat();
            }
        }

        public string Text
        {
            get
            {
                if (mode == Mode.Whole)
                {
                    var parts = new List<string>();
                    foreach (Para p in Doc().AllParas()) parts.Add(p.Text);
                    return string.Join("\r", parts);
                }
                return mode == Mode.Cell ? table.Rows[row][col].Para.Text : "";
            }
            set { TypeText(value); }
        }

        public void TypeText(object Text)
        {
            string text = Convert.ToString(Text) ?? "";
            Changed();
            if (mode == Mode.Whole)
            {
                doc.Body.Blocks = new List<object> { new Para() };
                para = (Para)doc.Body.Blocks[0];
                offset = 0;
            }
            else if (mode == Mode.Cell)
            {
                para = table.Rows[row][col].Para;
                para.Runs.Clear();
                offset = 0;
            }
            mode = Mode.Insert;
            string[] parts = text.Replace("\r\n", "\r").Replace('\n', '\r').Split('\r');
            for (int i = 0; i < parts.Length; i++)
            {
                if (i > 0) TypeParagraph();
                if (parts[i].Length > 0) offset = para.Insert(offset, new Run { Text = parts[i], Format = Format.Copy() });
            }
        }

        public void TypeParagraph()
        {
            Insertion();
            Changed();
            int index = doc.Body.Blocks.IndexOf(para);
            // Inside a table cell, this stub adds a line-break run to the cell's only paragraph,
            // whereas Word starts a new paragraph inside the cell.
            if (index < 0) { offset = para.Insert(offset, new Run { Text = "\n", Format = Format.Copy() }); return; }
            Para tail = para.Split(offset);
            doc.Body.Blocks.Insert(index + 1, tail);
            para = tail;
            offset = 0;
        }

        public void TypeBackspace()
        {
            // A whole-document or cell selection is first collapsed to its end, and one character
            // before that point is removed; Word's TypeBackspace deletes the whole selection when
            // it is not collapsed.
            Insertion();
            Changed();
            if (para.RemoveBefore(offset)) { offset--; return; }
            int index = doc.Body.Blocks.IndexOf(para);
            if (index <= 0 || !(doc.Body.Blocks[index - 1] is Para)) return;
            var prev = (Para)doc.Body.Blocks[index - 1];
            offset = prev.Length;
            prev.Runs.AddRange(para.Runs);
            doc.Body.Blocks.RemoveAt(index);
            para = prev;
        }

        /// <summary>Unit 6 (the story): to the end of the document.</summary>
        public void EndKey(object Unit = null, object Extend = null)
        {
            // Unit and Extend are ignored, so every call goes to the end of the document as with
            // the story unit and leaves an insertion point. Word moves by the given unit, which is
            // a line by default, and extends the selection when Extend asks for it.
            List<object> blocks = Doc().Body.Blocks;
            if (!(blocks[blocks.Count - 1] is Para)) blocks.Add(new Para());
            para = (Para)blocks[blocks.Count - 1];
            offset = para.Length;
            mode = Mode.Insert;
        }

        /// <summary>Unit 6 (the story): to the start of the document.</summary>
        public void HomeKey(object Unit = null, object Extend = null)
        {
            // Unit and Extend are ignored, so every call goes to the start of the document and
            // leaves an insertion point, unlike Word, which moves by the given unit and can extend
            // the selection.
            List<object> blocks = Doc().Body.Blocks;
            if (!(blocks[0] is Para)) blocks.Insert(0, new Para());
            para = (Para)blocks[0];
            offset = 0;
            mode = Mode.Insert;
        }

        /// <summary>
        /// Unit and Extend are ignored here, so the move is always by whole paragraphs and always
        /// collapses to the start of the target paragraph; Word moves by lines by default and can
        /// extend the selection.
        /// </summary>
        public void MoveUp(object Unit = null, object Count = null, object Extend = null) { MoveBy(-(Count == null ? 1 : Convert.ToInt32(Count))); }

        /// <summary>Down by paragraphs; inside a table cell the selection stays.</summary>
        public void MoveDown(object Unit = null, object Count = null, object Extend = null)
        {
            if (mode != Mode.Cell) MoveBy(Count == null ? 1 : Convert.ToInt32(Count));
        }

        /// <summary>A page break (any break type) before the text after the insertion point.</summary>
        public void InsertBreak(object Type = null)
        {
            TypeParagraph();
            para.PageBreakBefore = true;
        }

        /// <summary>What -1 goes to a bookmark by Name; What 1 (page) goes to the start.</summary>
        public Range GoTo(object What = null, object Which = null, object Count = null, object Name = null)
        {
            int what = What == null ? 1 : Convert.ToInt32(What);
            if (what == -1)
            {
                string name = Convert.ToString(Name);
                foreach (Para p in Doc().AllParas())
                {
                    int at;
                    if (p.Bookmarks.TryGetValue(name, out at)) { para = p; offset = at; mode = Mode.Insert; return Range; }
                }
                throw new ArgumentException("The bookmark does not exist: " + name);
            }
            // Every What value other than -1, not only the page value, ends up here. Which and
            // Count are ignored, so asking for a later page still lands at the start of the
            // document.
            HomeKey();
            return Range;
        }

        public void WholeStory() { Doc(); mode = Mode.Whole; }

        public void SelectCell() { if (mode == Mode.Insert && CurrentTable() != null) SelectCell(table, row, col); }

        public void Copy()
        {
            if (mode == Mode.Whole)
            {
                Application.ClipBlocks = DocBody.CopyBlocks(doc.Body.Blocks);
                Application.ClipRtf = doc.SourceRtf;
            }
            else if (mode == Mode.Cell)
            {
                Application.ClipBlocks = new List<object> { table.Rows[row][col].Para.Copy() };
                Application.ClipRtf = null;
            }
        }

        public void Cut()
        {
            Copy();
            if (mode == Mode.Whole) { TypeText(""); }
            else if (mode == Mode.Cell) { table.Rows[row][col].Para.Runs.Clear(); Changed(); }
        }

        public void Paste()
        {
            bool empty = mode == Mode.Whole || (Doc().Body.Blocks.Count == 1 && (doc.Body.Blocks[0] as Para)?.Length == 0);
            if (mode == Mode.Whole) TypeText("");
            InsertBlocks(DocBody.CopyBlocks(Application.ClipBlocks), null);
            if (empty && Application.ClipRtf != null) doc.SourceRtf = Application.ClipRtf;
        }

        /// <summary>Inserts a document file's contents at the insertion point.</summary>
        public void InsertFile(object FileName, object Range = null, object ConfirmConversions = null, object Link = null, object Attachment = null)
        {
            InsertBlocks(DocBody.Read(Document.Local(Convert.ToString(FileName))), null);
        }

        // ---- used by the other automation classes ----

        internal void Reset(Document d)
        {
            doc = d;
            mode = Mode.Insert;
            table = null;
            if (d != null) { para = (Para)(d.Body.Blocks[0] is Para ? d.Body.Blocks[0] : null); offset = 0; if (para == null) EndKey(); }
        }

        internal void SelectCell(TableData t, int r, int c)
        {
            table = t; row = r; col = c;
            para = t.Rows[r][c].Para;
            offset = para.Length;
            mode = Mode.Cell;
        }

        internal Para CurrentPara()
        {
            if (mode == Mode.Cell) return table.Rows[row][col].Para;
            if (mode == Mode.Whole) { EndKey(); }
            return para;
        }

        internal void InsertRun(Run run)
        {
            Insertion();
            Changed();
            offset = para.Insert(offset, run);
        }

        /// <summary>Puts blocks at the range (or the insertion point), splitting its paragraph; the
        /// insertion point goes after them.</summary>
        internal void InsertBlocks(List<object> blocks, Range at)
        {
            Doc();
            if (at != null) { para = at.Para; offset = at.Offset; mode = Mode.Insert; }
            Insertion();
            Changed();
            int index = doc.Body.Blocks.IndexOf(para);
            if (index < 0)
            {
                // Inside a table cell: the texts go into the cell.
                foreach (object b in blocks)
                    if (b is Para) foreach (Run r in ((Para)b).Runs) offset = para.Insert(offset, r);
                return;
            }
            Para tail = para.Split(offset);
            bool headEmpty = para.Length == 0 && para.Bookmarks.Count == 0 && !para.Toc;
            if (headEmpty) doc.Body.Blocks.RemoveAt(index);
            else index++;
            doc.Body.Blocks.InsertRange(index, blocks);
            doc.Body.Blocks.Insert(index + blocks.Count, tail);
            para = tail;
            offset = 0;
        }

        private Document Doc()
        {
            if (doc == null) throw new InvalidOperationException("No document is open.");
            return doc;
        }

        private void Insertion()
        {
            Doc();
            if (mode == Mode.Whole) EndKey();
            else if (mode == Mode.Cell) { para = table.Rows[row][col].Para; offset = para.Length; mode = Mode.Insert; }
        }

        private TableData CurrentTable()
        {
            if (mode == Mode.Cell) return table;
            foreach (object b in Doc().Body.Blocks)
            {
                var t = b as TableData;
                if (t == null) continue;
                for (int r = 0; r < t.Rows.Count; r++)
                    for (int c = 0; c < t.Rows[r].Count; c++)
                        if (t.Rows[r][c].Para == para) { table = t; row = r; col = c; return t; }
            }
            return null;
        }

        private void MoveBy(int count)
        {
            Insertion();
            List<object> blocks = doc.Body.Blocks;
            int index = blocks.IndexOf(para);
            if (index < 0) return;
            int step = Math.Sign(count);
            for (int i = index + step, left = Math.Abs(count); i >= 0 && i < blocks.Count && left > 0; i += step)
                if (blocks[i] is Para) { para = (Para)blocks[i]; left--; }
            offset = 0;
        }

        private void Changed() { Doc().SourceRtf = null; }
    }
}
