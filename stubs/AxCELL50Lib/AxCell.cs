// Stand-in for the Cell50 grid ActiveX wrapper AxCELL50Lib.AxCell: a DataGridView that shows the
// current sheet of a workbook (cells' text, notes, formats; rows and columns counted from 1, with
// index 0 for the labels) and raises the grid's events. Load and save go through the stand-in's
// own text format (Workbook.cs). Print and preview draw the sheet's cell texts.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Windows.Forms;

namespace AxCELL50Lib
{
    public class AxCell : DataGridView
    {
        private Workbook book = new Workbook();
        private int curSheet;
        private bool modified, filling, workbookReadonly;
        private int lastCol = 1, lastRow = 1;
        private int selectedIndex;
        private readonly ContextMenuStrip popup = new ContextMenuStrip();
        private int popupCol, popupRow;
        private int printSheet;

        public AxCell()
        {
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            RowHeadersWidth = 50;
            CellValueChanged += OnCellValueChanged;
            CellBeginEdit += OnCellBeginEdit;
            CellDoubleClick += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0) MouseDClick?.Invoke(this, new _DCell2000Events_MouseDClickEvent(e.ColumnIndex + 1, e.RowIndex + 1)); };
            CellMouseMove += (s, e) => { if (e.RowIndex >= 0 && e.ColumnIndex >= 0) MouseMoving?.Invoke(this, new _DCell2000Events_MouseMovingEvent(e.ColumnIndex + 1, e.RowIndex + 1)); };
            CellContentClick += OnCellContentClick;
            CellMouseUp += OnCellMouseUp;
            KeyDown += (s, e) => KeyDownEvent?.Invoke(this, new _DCell2000Events_KeyDownEvent((int)e.KeyCode));
            CurrentCellChanged += OnCurrentCellChanged;
            popup.ItemClicked += (s, e) => MenuCommand?.Invoke(this, new _DCell2000Events_MenuCommandEvent(popupCol, popupRow, (int)e.ClickedItem.Tag));
            Fill();
        }

        public event _DCell2000Events_AllowEditCellEventHandler AllowEditCell;
        public event _DCell2000Events_ButtonCellClickedEventHandler ButtonCellClicked;
        public event _DCell2000Events_MouseDClickEventHandler MouseDClick;
        public event _DCell2000Events_MouseMovingEventHandler MouseMoving;
        public event _DCell2000Events_KeyDownEventHandler KeyDownEvent;
        public event _DCell2000Events_MenuStartEventHandler MenuStart;
        public event _DCell2000Events_MenuCommandEventHandler MenuCommand;
        public event _DCell2000Events_SelChangedEventHandler SelChanged;
        public event _DCell2000Events_SheetChangedEventHandler SheetChanged;

        /// <summary>The designer's saved ActiveX state: kept, nothing in it is needed here.</summary>
        public AxHost.State OcxState { get; set; }

        // The forms assign either an OLE colour number (&HFFFFFF) or a Color (the program's own RGB).
        public object RdonlyCellColor { get; set; } = 0xFFFFFF;
        public bool AllowDragdrop { get; set; }
        public bool AllowExtend { get; set; }

        public bool WorkbookReadonly
        {
            get { return workbookReadonly; }
            set { workbookReadonly = value; ReadOnly = value; }
        }

        /// <summary>The component's registration: none can be made here, so it is refused (0).</summary>
        public int Login(string user, string serial, string key) { return 0; }

        /// <summary>The grid's own menus and messages are not shown here, so there is nothing to localize.</summary>
        public void LocalizeControl(int languageId) { }

        // ---- workbook, files and buffers ----

        public void ResetContent() { Load(new Workbook()); }

        /// <summary>Clears cell contents (the flag's kinds are not told apart here).</summary>
        public void Clear(int flags)
        {
            foreach (Sheet s in book.Sheets)
                foreach (CellData c in s.Cells.Values) { c.Text = ""; c.Number = null; }
            Fill();
        }

        public int ReadFromBuffer(object buffer)
        {
            Workbook wb = Workbook.Load(buffer as byte[]);
            if (wb == null) return 0;
            Load(wb);
            return 1;
        }

        public int SaveToBuffer(ref object buffer)
        {
            SaveEdit();
            buffer = book.Save();
            return 1;
        }

        /// <summary>
        /// The password argument is not used here.
        /// </summary>
        public int OpenFile(string path, string password)
        {
            Workbook wb = Workbook.LoadFile(path);
            if (wb == null) return 0;
            Load(wb);
            return 1;
        }

        public int SaveFile(string path, int type)
        {
            SaveEdit();
            File.WriteAllBytes(path.Replace('\\', Path.DirectorySeparatorChar), book.Save());
            modified = false;
            return 1;
        }

        public void SetModified(int value) { modified = value != 0; }
        public int IsModified() { return modified ? 1 : 0; }
        /// <summary>
        /// Nothing is recorded, so no undo is possible here.
        /// </summary>
        public void EnableUndo(int value) { }

        // ---- sheets, size, position ----

        public int GetTotalSheets() { return book.Sheets.Count; }
        public int GetCurSheet() { return curSheet; }

        public void SetCurSheet(int sheet)
        {
            book.Sheet(sheet);
            if (sheet == curSheet) return;
            int old = curSheet;
            SaveEdit();
            curSheet = sheet;
            Fill();
            SheetChanged?.Invoke(this, new _DCell2000Events_SheetChangedEvent(old, sheet));
        }

        public void SetSheetLabel(int sheet, string label) { book.Sheet(sheet).Name = label; }

        public int GetCols(int sheet) { return book.Sheet(sheet).Cols; }
        public int GetRows(int sheet) { return book.Sheet(sheet).Rows; }
        public void SetCols(int cols, int sheet) { book.Sheet(sheet).Cols = Math.Max(1, cols); if (sheet == curSheet) Fill(); }
        public void SetRows(int rows, int sheet) { book.Sheet(sheet).Rows = Math.Max(1, rows); if (sheet == curSheet) Fill(); }

        /// <summary>Width in pixels (the unit argument is not told apart here).</summary>
        public int GetColWidth(int type, int col, int sheet)
        {
            // Only the sheet on screen has real widths. Any other sheet, or a column outside the
            // grid, gives a fixed 72 rather than that sheet's own width; GetRowHeight does the
            // same with 22.
            return sheet == curSheet && col >= 1 && col <= ColumnCount ? Columns[col - 1].Width : 72;
        }

        public int GetRowHeight(int type, int row, int sheet)
        {
            return sheet == curSheet && row >= 1 && row <= RowCount ? Rows[row - 1].Height : 22;
        }

        public int GetCurrentCol() { return CurrentCell == null ? lastCol : CurrentCell.ColumnIndex + 1; }
        public int GetCurrentRow() { return CurrentCell == null ? lastRow : CurrentCell.RowIndex + 1; }

        public void MoveToCell(int col, int row)
        {
            if (col >= 1 && row >= 1 && col <= ColumnCount && row <= RowCount) CurrentCell = this[col - 1, row - 1];
        }

        public void SetLeftCol(int col) { if (col >= 1 && col <= ColumnCount) FirstDisplayedScrollingColumnIndex = col - 1; }
        public void SetTopRow(int row) { if (row >= 1 && row <= RowCount) FirstDisplayedScrollingRowIndex = row - 1; }

        public void ShowTopLabel(int show, int sheet) { book.Sheet(sheet).ShowTop = show != 0; if (sheet == curSheet) Fill(); }
        public void ShowSideLabel(int show, int sheet) { book.Sheet(sheet).ShowSide = show != 0; if (sheet == curSheet) Fill(); }
        public void ShowGridLine(int show, int sheet) { book.Sheet(sheet).ShowGrid = show != 0; if (sheet == curSheet) Fill(); }
        /// <summary>No sheet tabs are drawn here.</summary>
        public void ShowSheetLabel(int show, int sheet) { book.Sheet(sheet); }

        public void SetScreenScale(int sheet, double scale) { book.Sheet(sheet).Scale = scale; if (sheet == curSheet) Fill(); }

        public void ReDraw() { Fill(); }

        // ---- cells ----

        public string GetCellString(int col, int row, int sheet)
        {
            CellData c = book.Sheet(sheet).Find(col, row);
            return c == null ? "" : c.Text;
        }

        public void SetCellString(int col, int row, int sheet, string text)
        {
            CellData c = book.Sheet(sheet).Get(col, row);
            c.Text = text ?? "";
            c.Number = null;
            Changed(sheet, col, row);
        }

        public double GetCellDouble(int col, int row, int sheet)
        {
            CellData c = book.Sheet(sheet).Find(col, row);
            double d;
            if (c == null) return 0;
            if (c.Number.HasValue) return c.Number.Value;
            return double.TryParse(c.Text, NumberStyles.Float, CultureInfo.InvariantCulture, out d) ? d : 0;
        }

        public void SetCellDouble(int col, int row, int sheet, double value)
        {
            CellData c = book.Sheet(sheet).Get(col, row);
            c.Number = value;
            c.Text = NumberText(c);
            Changed(sheet, col, row);
        }

        /// <summary>0 empty, 1 number, 2 text.</summary>
        public int GetCellDataType(int col, int row, int sheet)
        {
            CellData c = book.Sheet(sheet).Find(col, row);
            if (c == null || (c.Text == "" && !c.Number.HasValue)) return 0;
            return c.Number.HasValue ? 1 : 2;
        }

        public string GetCellNote(int col, int row, int sheet)
        {
            CellData c = book.Sheet(sheet).Find(col, row);
            return c == null ? "" : c.Note;
        }

        /// <summary>The cell's input kind; 5 marks a cell that takes no input.</summary>
        public int GetCellInput(int col, int row, int sheet)
        {
            CellData c = book.Sheet(sheet).Find(col, row);
            return c == null ? 0 : c.Input;
        }

        public void SetNormalCell(int col, int row, int sheet)
        {
            CellData c = book.Sheet(sheet).Get(col, row);
            c.Input = 0;
            c.DropList = "";
            Changed(sheet, col, row);
        }

        public void SetDroplistCell(int col, int row, int sheet, string items, int style)
        {
            // The style argument is ignored and the items are only stored. The cell still shows
            // plain text with no drop-down list.
            book.Sheet(sheet).Get(col, row).DropList = items ?? "";
            Changed(sheet, col, row);
        }

        public int GetCellAlign(int col, int row, int sheet) { CellData c = book.Sheet(sheet).Find(col, row); return c == null ? 0 : c.Align; }
        public void SetCellAlign(int col, int row, int sheet, int align) { book.Sheet(sheet).Get(col, row).Align = align; Changed(sheet, col, row); }
        public int GetCellTextStyle(int col, int row, int sheet) { CellData c = book.Sheet(sheet).Find(col, row); return c == null ? 0 : c.TextStyle; }
        public void SetCellTextStyle(int col, int row, int sheet, int style) { book.Sheet(sheet).Get(col, row).TextStyle = style; Changed(sheet, col, row); }
        public bool IsCellFontAutoZoom(int col, int row, int sheet) { CellData c = book.Sheet(sheet).Find(col, row); return c != null && c.AutoZoom; }
        public void SetCellFontAutoZoom(int col, int row, int sheet, int on) { book.Sheet(sheet).Get(col, row).AutoZoom = on != 0; }
        public void SetCellNumType(int col, int row, int sheet, int type) { CellData c = book.Sheet(sheet).Get(col, row); c.NumType = type; c.Text = NumberText(c); Changed(sheet, col, row); }
        public void SetCellDateStyle(int col, int row, int sheet, int style) { CellData c = book.Sheet(sheet).Get(col, row); c.DateStyle = style; c.Text = NumberText(c); Changed(sheet, col, row); }
        public void SetCellPrintHide(int col, int row, int sheet, int hide) { book.Sheet(sheet).Get(col, row).PrintHide = hide != 0; }
        public int GetCellImageIndex(int col, int row, int sheet) { CellData c = book.Sheet(sheet).Find(col, row); return c == null ? -1 : c.ImageIndex; }

        /// <summary>The grid's picture dialog is not to be had here: the cell gets no picture.</summary>
        public void SetCellImageDlg() { }

        public int GetCellFont(int col, int row, int sheet) { CellData c = book.Sheet(sheet).Find(col, row); return c == null ? 0 : c.Font; }
        public void SetCellFont(int col, int row, int sheet, int font) { book.Sheet(sheet).Get(col, row).Font = font; Changed(sheet, col, row); }
        public float GetCellFontSize(int col, int row, int sheet) { CellData c = book.Sheet(sheet).Find(col, row); return c == null ? 9 : c.FontSize; }
        public void SetCellFontSize(int col, int row, int sheet, float size) { book.Sheet(sheet).Get(col, row).FontSize = size; Changed(sheet, col, row); }
        public int GetCellFontStyle(int col, int row, int sheet) { CellData c = book.Sheet(sheet).Find(col, row); return c == null ? 0 : c.FontStyle; }
        public void SetCellFontStyle(int col, int row, int sheet, int style) { book.Sheet(sheet).Get(col, row).FontStyle = style; Changed(sheet, col, row); }
        public int GetCellTextColor(int col, int row, int sheet) { CellData c = book.Sheet(sheet).Find(col, row); return c == null ? 0 : c.TextColor; }
        public void SetCellTextColor(int col, int row, int sheet, int color) { book.Sheet(sheet).Get(col, row).TextColor = color; Changed(sheet, col, row); }
        public void SetCellBackColor(int col, int row, int sheet, int color) { book.Sheet(sheet).Get(col, row).BackColor = color; Changed(sheet, col, row); }

        public string GetFontName(int index) { return index >= 0 && index < book.Fonts.Count ? book.Fonts[index] : ""; }

        public int FindFontIndex(string name, int add)
        {
            int i = book.Fonts.IndexOf(name);
            if (i < 0 && add != 0) { book.Fonts.Add(name); i = book.Fonts.Count - 1; }
            return i;
        }

        /// <summary>Colour table index of an OLE colour (added when missing).</summary>
        public int FindColorIndex(int color, int add)
        {
            int i = book.Colors.IndexOf(color);
            if (i < 0) { book.Colors.Add(color); i = book.Colors.Count - 1; }
            return i;
        }

        public int GetColor(int index) { return index >= 0 && index < book.Colors.Count ? book.Colors[index] : 0; }

        public string GetSheetLabel(int sheet) { return book.Sheet(sheet).Name; }

        public void InsertSheet(int index, int count)
        {
            index = Math.Max(0, Math.Min(index, book.Sheets.Count));
            for (int i = 0; i < count; i++) book.Sheets.Insert(index, new Sheet { Name = "Sheet" + (book.Sheets.Count + 1) });
            modified = true;
            Fill();
        }

        public void DeleteSheet(int index, int count)
        {
            for (int i = 0; i < count && book.Sheets.Count > 1 && index < book.Sheets.Count; i++) book.Sheets.RemoveAt(index);
            curSheet = Math.Min(curSheet, book.Sheets.Count - 1);
            modified = true;
            Fill();
        }

        /// <summary>Sheet dest takes a copy of sheet src's size and cells (its label stays).</summary>
        public void CopySheet(int dest, int src)
        {
            Sheet from = book.Sheet(src), to = book.Sheet(dest);
            if (from == to) return;
            to.Cols = from.Cols; to.Rows = from.Rows;
            to.ShowTop = from.ShowTop; to.ShowSide = from.ShowSide; to.ShowGrid = from.ShowGrid; to.Scale = from.Scale;
            to.Cells.Clear();
            foreach (KeyValuePair<long, CellData> kv in from.Cells) to.Cells[kv.Key] = kv.Value.Copy();
            modified = true;
            if (dest == curSheet) Fill();
        }

        /// <summary>
        /// The sheet argument is ignored. The scroll bar is shown or hidden for the whole grid,
        /// whichever sheet is on screen.
        /// </summary>
        public void ShowHScroll(int show, int sheet) { Scroll(ScrollBars.Horizontal, show != 0); }
        public void ShowVScroll(int show, int sheet) { Scroll(ScrollBars.Vertical, show != 0); }
        /// <summary>
        /// Cell texts are only stored and shown as typed. No formula is worked out here, so this
        /// switch has nothing to change.
        /// </summary>
        public void SetShowFormula(int show) { }
        public bool AllowSizeColInGrid { get { return AllowUserToResizeColumns; } set { AllowUserToResizeColumns = value; } }
        public bool AllowSizeRowInGrid { get { return AllowUserToResizeRows; } set { AllowUserToResizeRows = value; } }

        private void Scroll(ScrollBars bar, bool on)
        {
            ScrollBars = on ? ScrollBars | bar : ScrollBars & ~bar;
        }

        // ---- pictures: cells refer to the workbook's picture list by index ----

        public void SetCellImage(int col, int row, int sheet, int index, int mode, int scale, int align)
        {
            CellData c = book.Sheet(sheet).Get(col, row);
            c.ImageIndex = index; c.ImageMode = mode; c.ImageScale = scale; c.ImageAlign = align;
            modified = true;
        }

        public void GetCellImage(int col, int row, int sheet, ref int index, ref int mode, ref int scale, ref int align)
        {
            CellData c = book.Sheet(sheet).Find(col, row) ?? new CellData();
            index = c.ImageIndex; mode = c.ImageMode; scale = c.ImageScale; align = c.ImageAlign;
        }

        /// <summary>No picture list is kept here (SetCellImageDlg adds none), so there is none to remove.</summary>
        public void DeleteImage(int index) { }

        // ---- clipboard and the grid's own dialogs ----

        public void CopyRange(int col1, int row1, int col2, int row2) { Clipboard.SetText(RangeText(col1, row1, col2, row2)); }

        public void CutRange(int col1, int row1, int col2, int row2)
        {
            CopyRange(col1, row1, col2, row2);
            for (int r = row1; r <= row2; r++)
                for (int c = col1; c <= col2; c++) SetCellString(c, r, curSheet, "");
        }

        /// <summary>Pastes tab-separated clipboard text from the given cell on.</summary>
        public void Paste(int col, int row, int a, int b, int c)
        {
            if (!Clipboard.ContainsText()) return;
            string[] lines = Clipboard.GetText().Replace("\r\n", "\n").TrimEnd('\n').Split('\n');
            for (int r = 0; r < lines.Length; r++)
            {
                string[] cells = lines[r].Split('\t');
                for (int k = 0; k < cells.Length; k++) SetCellString(col + k, row + r, curSheet, cells[k]);
            }
        }

        /// <summary>The grid's formula wizard, format painter and cell property dialog are not to be had here.</summary>
        public void FormulaWizard(int col, int row) { }
        public void FormatPainter() { }
        public void CellPropertyDlg() { }

        private string RangeText(int col1, int row1, int col2, int row2)
        {
            var sb = new System.Text.StringBuilder();
            for (int r = row1; r <= row2; r++)
            {
                for (int c = col1; c <= col2; c++) sb.Append(c > col1 ? "\t" : "").Append(GetCellString(c, r, curSheet));
                sb.Append("\r\n");
            }
            return sb.ToString();
        }

        // ---- editing and selection ----

        public void StartEdit(int col, int row)
        {
            if (WorkbookReadonly) return;
            MoveToCell(col, row);
            BeginEdit(true);
        }

        public void SaveEdit() { if (IsCurrentCellInEditMode) EndEdit(); }

        public bool IsCellEditing(int col, int row)
        {
            return IsCurrentCellInEditMode && GetCurrentCol() == col && GetCurrentRow() == row;
        }

        public void GetSelectRange(ref int startCol, ref int startRow, ref int endCol, ref int endRow)
        {
            List<DataGridViewCell> cells = Selected();
            startCol = endCol = GetCurrentCol();
            startRow = endRow = GetCurrentRow();
            foreach (DataGridViewCell c in cells)
            {
                startCol = Math.Min(startCol, c.ColumnIndex + 1); endCol = Math.Max(endCol, c.ColumnIndex + 1);
                startRow = Math.Min(startRow, c.RowIndex + 1); endRow = Math.Max(endRow, c.RowIndex + 1);
            }
        }

        public void GetFirstSelectedCell(ref int col, ref int row)
        {
            selectedIndex = 0;
            List<DataGridViewCell> cells = Selected();
            col = cells.Count > 0 ? cells[0].ColumnIndex + 1 : GetCurrentCol();
            row = cells.Count > 0 ? cells[0].RowIndex + 1 : GetCurrentRow();
        }

        /// <summary>The next selected cell, or 1 when there is none left.</summary>
        public int GetNextSelectedCell(ref int col, ref int row)
        {
            List<DataGridViewCell> cells = Selected();
            if (++selectedIndex >= cells.Count) return 1;
            col = cells[selectedIndex].ColumnIndex + 1;
            row = cells[selectedIndex].RowIndex + 1;
            return 0;
        }

        public void AddPopMenu(int id, string text, bool disabled)
        {
            if (string.IsNullOrEmpty(text)) { popup.Items.Add(new ToolStripSeparator()); return; }
            ToolStripItem item = popup.Items.Add(text);
            item.Tag = id;
            item.Enabled = !disabled;
        }

        // ---- printing ----

        public void PrintSetDefaultPrinter() { }
        public void PrintSetSheetOpt(int option) { }
        public void PrintSetPrintRange(int left, int top) { }
        public void PrintPara(int printColor, int a, int b, int c) { }

        public void PrintPageSetup()
        {
            using (var doc = Document(curSheet))
            using (var dlg = new PageSetupDialog { Document = doc }) dlg.ShowDialog(this);
        }

        public void PrintPreview(int withDialog, int sheet)
        {
            using (var doc = Document(sheet))
            using (var dlg = new PrintPreviewDialog { Document = doc }) dlg.ShowDialog(this);
        }

        public void PrintSheet(int withDialog, int sheet)
        {
            using (var doc = Document(sheet))
            {
                if (withDialog != 0)
                    using (var dlg = new PrintDialog { Document = doc })
                        if (dlg.ShowDialog(this) != DialogResult.OK) return;
                doc.Print();
            }
        }

        // ---- inside ----

        private void Load(Workbook wb)
        {
            book = wb;
            curSheet = 0;
            modified = false;
            Fill();
        }

        private void Changed(int sheet, int col, int row)
        {
            modified = true;
            if (sheet != curSheet || filling || col < 1 || row < 1 || col > ColumnCount || row > RowCount) return;
            filling = true;
            try { Show(this[col - 1, row - 1], book.Sheet(sheet).Find(col, row)); }
            finally { filling = false; }
        }

        private void Fill()
        {
            Sheet s = book.Sheet(curSheet);
            filling = true;
            try
            {
                if (IsCurrentCellInEditMode) EndEdit();
                ColumnHeadersVisible = s.ShowTop;
                RowHeadersVisible = s.ShowSide;
                CellBorderStyle = s.ShowGrid ? DataGridViewCellBorderStyle.Single : DataGridViewCellBorderStyle.None;
                ColumnCount = Math.Max(0, s.Cols - 1);
                RowCount = Math.Max(0, s.Rows - 1);
                for (int c = 0; c < ColumnCount; c++)
                {
                    Columns[c].HeaderText = ColumnName(c + 1);
                    Columns[c].SortMode = DataGridViewColumnSortMode.NotSortable;
                }
                for (int r = 0; r < RowCount; r++)
                {
                    Rows[r].HeaderCell.Value = (r + 1).ToString(CultureInfo.InvariantCulture);
                    for (int c = 0; c < ColumnCount; c++) Show(this[c, r], s.Find(c + 1, r + 1));
                }
            }
            finally { filling = false; }
        }

        /// <summary>
        /// Only text, read-only state, back and text colours and wrapping are shown. Stored
        /// alignment, fonts, font sizes and styles, number formats and pictures have no effect on
        /// screen.
        /// </summary>
        private void Show(DataGridViewCell cell, CellData c)
        {
            cell.Value = c == null ? "" : c.Text;
            cell.ReadOnly = c != null && c.Input == 5;
            cell.Style.BackColor = c == null || c.BackColor < 0 ? Color.Empty : ColorTranslator.FromOle(GetColor(c.BackColor));
            cell.Style.ForeColor = c == null || c.TextColor == 0 ? Color.Empty : ColorTranslator.FromOle(GetColor(c.TextColor));
            cell.Style.WrapMode = c != null && c.TextStyle == 2 ? DataGridViewTriState.True : DataGridViewTriState.NotSet;
        }

        private static string NumberText(CellData c)
        {
            if (!c.Number.HasValue) return c.Text;
            return c.NumType == 3 ? DateTime.FromOADate(c.Number.Value).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
                : c.Number.Value.ToString(CultureInfo.InvariantCulture);
        }

        private static string ColumnName(int col)
        {
            string s = "";
            for (; col > 0; col = (col - 1) / 26) s = (char)('A' + (col - 1) % 26) + s;
            return s;
        }

        private List<DataGridViewCell> Selected()
        {
            var list = new List<DataGridViewCell>();
            foreach (DataGridViewCell c in SelectedCells) list.Add(c);
            list.Sort((a, b) => a.RowIndex != b.RowIndex ? a.RowIndex - b.RowIndex : a.ColumnIndex - b.ColumnIndex);
            return list;
        }

        private void OnCellValueChanged(object sender, DataGridViewCellEventArgs e)
        {
            if (filling || e.RowIndex < 0 || e.ColumnIndex < 0) return;
            CellData c = book.Sheet(curSheet).Get(e.ColumnIndex + 1, e.RowIndex + 1);
            c.Text = Convert.ToString(this[e.ColumnIndex, e.RowIndex].Value) ?? "";
            c.Number = null;
            modified = true;
        }

        private void OnCellBeginEdit(object sender, DataGridViewCellCancelEventArgs e)
        {
            var args = new _DCell2000Events_AllowEditCellEvent(e.ColumnIndex + 1, e.RowIndex + 1, 1);
            AllowEditCell?.Invoke(this, args);
            if (args.approve == 0) e.Cancel = true;
        }

        /// <summary>A cell of input kind 3 acts as a button.</summary>
        private void OnCellContentClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex >= 0 && e.ColumnIndex >= 0 && GetCellInput(e.ColumnIndex + 1, e.RowIndex + 1, curSheet) == 3)
                ButtonCellClicked?.Invoke(this, new _DCell2000Events_ButtonCellClickedEvent(e.ColumnIndex + 1, e.RowIndex + 1));
        }

        private void OnCellMouseUp(object sender, DataGridViewCellMouseEventArgs e)
        {
            if (e.Button != MouseButtons.Right || e.RowIndex < 0 || e.ColumnIndex < 0) return;
            popup.Items.Clear();
            popupCol = e.ColumnIndex + 1;
            popupRow = e.RowIndex + 1;
            MenuStart?.Invoke(this, new _DCell2000Events_MenuStartEvent(popupCol, popupRow, 1));
            if (popup.Items.Count > 0) popup.Show(this, PointToClient(Cursor.Position));
        }

        private void OnCurrentCellChanged(object sender, EventArgs e)
        {
            if (filling || CurrentCell == null) return;
            int col = CurrentCell.ColumnIndex + 1, row = CurrentCell.RowIndex + 1;
            var args = new _DCell2000Events_SelChangedEvent(lastCol, lastRow, col, row);
            lastCol = col;
            lastRow = row;
            SelChanged?.Invoke(this, args);
        }

        private PrintDocument Document(int sheet)
        {
            var doc = new PrintDocument();
            printSheet = sheet;
            doc.PrintPage += PrintPage;
            return doc;
        }

        /// <summary>Draws the sheet's cells (those not hidden from print) as a ruled grid of texts.</summary>
        private void PrintPage(object sender, PrintPageEventArgs e)
        {
            Sheet s = book.Sheet(printSheet);
            int w = 72, h = 22;
            var area = e.MarginBounds;
            using (var font = new Font(Font.FontFamily, 9f))
                for (int r = 1; r < s.Rows && area.Top + r * h < area.Bottom; r++)
                    for (int c = 1; c < s.Cols && area.Left + c * w < area.Right; c++)
                    {
                        var rect = new Rectangle(area.Left + (c - 1) * w, area.Top + (r - 1) * h, w, h);
                        CellData d = s.Find(c, r);
                        if (s.ShowGrid) e.Graphics.DrawRectangle(Pens.Black, rect);
                        if (d != null && !d.PrintHide) e.Graphics.DrawString(d.Text, font, Brushes.Black, rect);
                    }
            // Exactly one page is printed. Rows and columns beyond the margins are cut off, and
            // every cell is drawn at a fixed 72 by 22 rather than at the sheet's widths and
            // heights.
            e.HasMorePages = false;
        }
    }
}
