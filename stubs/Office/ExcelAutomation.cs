// Stand-in for Excel automation (ProgId "Excel.Application", made by VB's CreateObject): the
// late-bound members the code calls to fill a workbook opened from a template and save it.
// Workbooks are read and written for real through NPOI (.xls, or .xlsx by its name).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using NPOI.XSSF.UserModel;

namespace ExcelAutomation
{
    [ProgId("Excel.Application")]
    public class ExcelApplication
    {
        public ExcelApplication() { Workbooks = new Workbooks(this); }

        public Workbooks Workbooks { get; }
        public ExcelApplication Application { get { return this; } }
        public string Version { get { return "16.0"; } }
        public Workbook ActiveWorkbook { get; internal set; }
        public Worksheet ActiveSheet { get { return ActiveWorkbook == null ? null : ActiveWorkbook.ActiveSheet; } }

        public void Quit()
        {
            // Workbooks are dropped unsaved without a prompt; Excel asks about unsaved changes
            // unless its alerts are off.
            foreach (Workbook b in Workbooks.All()) b.Close(false);
        }
    }

    public class Workbooks
    {
        private readonly ExcelApplication app;
        private readonly List<Workbook> books = new List<Workbook>();

        internal Workbooks(ExcelApplication app) { this.app = app; }

        /// <summary>
        /// ReadOnly, Password, UpdateLinks and Format are ignored here, though Excel honours them.
        /// </summary>
        public Workbook Open(object FileName, object UpdateLinks = null, object ReadOnly = null, object Format = null, object Password = null)
        {
            string path = Convert.ToString(FileName).Replace('\\', Path.DirectorySeparatorChar);
            IWorkbook wb;
            using (var f = File.OpenRead(path)) wb = WorkbookFactory.Create(f);
            var book = new Workbook(app, wb);
            books.Add(book);
            app.ActiveWorkbook = book;
            return book;
        }

        internal void Remove(Workbook b)
        {
            books.Remove(b);
            if (app.ActiveWorkbook == b) app.ActiveWorkbook = books.Count > 0 ? books[books.Count - 1] : null;
        }

        internal List<Workbook> All() { return new List<Workbook>(books); }
    }

    public class Workbook
    {
        private readonly ExcelApplication app;
        internal readonly IWorkbook Book;

        internal Workbook(ExcelApplication app, IWorkbook book) { this.app = app; Book = book; }

        public Worksheet ActiveSheet
        {
            get
            {
                if (Book.NumberOfSheets == 0) Book.CreateSheet("Sheet1");
                return new Worksheet(Book.GetSheetAt(Book.ActiveSheetIndex));
            }
        }

        /// <summary>Writes the workbook: .xlsx by that name, otherwise the Excel 97 (.xls) format.</summary>
        public void SaveAs(object Filename, object FileFormat = null, object Password = null, object WriteResPassword = null,
            object ReadOnlyRecommended = null, object CreateBackup = null)
        {
            string path = Convert.ToString(Filename).Replace('\\', Path.DirectorySeparatorChar);
            bool xlsx = path.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase);
            IWorkbook target = Book;
            // The extension alone picks the format, as FileFormat is ignored. A copy into the
            // other format keeps only values: styles are lost and every non-number cell is turned
            // to text.
            if (xlsx != (Book is XSSFWorkbook)) target = CopyInto(xlsx ? (IWorkbook)new XSSFWorkbook() : new HSSFWorkbook());
            using (var f = File.Create(path)) target.Write(f);
        }

        /// <summary>
        /// SaveChanges is ignored: nothing is written, even where Excel would save.
        /// </summary>
        public void Close(object SaveChanges = null) { app.Workbooks.Remove(this); }

        /// <summary>The cell values, sheet by sheet, in a workbook of the other format.</summary>
        private IWorkbook CopyInto(IWorkbook to)
        {
            for (int s = 0; s < Book.NumberOfSheets; s++)
            {
                ISheet from = Book.GetSheetAt(s), sheet = to.CreateSheet(from.SheetName);
                for (int r = from.FirstRowNum; r <= from.LastRowNum; r++)
                {
                    IRow row = from.GetRow(r);
                    if (row == null) continue;
                    IRow copy = sheet.CreateRow(r);
                    foreach (ICell c in row)
                    {
                        ICell d = copy.CreateCell(c.ColumnIndex);
                        if (c.CellType == CellType.Numeric) d.SetCellValue(c.NumericCellValue);
                        else d.SetCellValue(c.ToString());
                    }
                }
            }
            return to;
        }
    }

    public class Worksheet
    {
        private readonly ISheet sheet;

        internal Worksheet(ISheet sheet) { this.sheet = sheet; }

        /// <summary>Cells(row, column) = value, both counted from 1; numbers stay numbers.</summary>
        [IndexerName("Cells")]
        public object this[object RowIndex, object ColumnIndex]
        {
            get
            {
                ICell c = sheet.GetRow(Convert.ToInt32(RowIndex) - 1)?.GetCell(Convert.ToInt32(ColumnIndex) - 1);
                if (c == null) return null;
                return c.CellType == CellType.Numeric ? (object)c.NumericCellValue : c.ToString();
            }
            set
            {
                // Booleans and dates are stored as text here, where Excel keeps a boolean or a
                // date serial.
                int r = Convert.ToInt32(RowIndex) - 1, col = Convert.ToInt32(ColumnIndex) - 1;
                IRow row = sheet.GetRow(r) ?? sheet.CreateRow(r);
                ICell c = row.GetCell(col) ?? row.CreateCell(col);
                if (value == null || value is DBNull) c.SetCellValue((string)null);
                else if (value is string) c.SetCellValue((string)value);
                else if (value is IConvertible && !(value is bool) && !(value is char) && !(value is DateTime))
                    c.SetCellValue(Convert.ToDouble(value, CultureInfo.InvariantCulture));
                else c.SetCellValue(Convert.ToString(value, CultureInfo.InvariantCulture));
            }
        }
    }
}
