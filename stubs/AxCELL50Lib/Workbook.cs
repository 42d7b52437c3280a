// Stand-in for the Cell50 grid's workbook (sheets of cells with text, notes and formats), kept by
// the AxCell stand-in, and its file/buffer format. The grid's own binary format is not known
// here: files and buffers are a plain UTF-8 text of this stand-in (first line "CELL50-STANDIN"),
// and data in any other form is refused (ReadFromBuffer and OpenFile return 0).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;

namespace AxCELL50Lib
{
    internal class CellData
    {
        public string Text = "", Note = "", DropList = "";
        public double? Number;
        public int Input, Align, TextStyle, Font, FontStyle, TextColor, BackColor = -1, ImageIndex = -1, NumType, DateStyle;
        public float FontSize = 9;
        public int ImageMode, ImageScale, ImageAlign;
        public bool AutoZoom, PrintHide;

        public CellData Copy() { return (CellData)MemberwiseClone(); }
    }

    internal class Sheet
    {
        public string Name = "";
        public int Cols = 10, Rows = 20;
        public bool ShowTop = true, ShowSide = true, ShowGrid = true;
        public double Scale = 1;
        public readonly Dictionary<long, CellData> Cells = new Dictionary<long, CellData>();

        public CellData Find(int col, int row)
        {
            CellData c;
            Cells.TryGetValue(((long)col << 32) | (uint)row, out c);
            return c;
        }

        public CellData Get(int col, int row)
        {
            CellData c = Find(col, row);
            if (c == null) Cells[((long)col << 32) | (uint)row] = c = new CellData();
            return c;
        }
    }

    internal class Workbook
    {
        private const string Magic = "CELL50-STANDIN";
        public readonly List<Sheet> Sheets = new List<Sheet> { new Sheet { Name = "Sheet1" } };
        public readonly List<string> Fonts = new List<string> { "SimSun" };
        public readonly List<int> Colors = new List<int> { 0x000000, 0xFFFFFF };

        public Sheet Sheet(int index)
        {
            if (index < 0 || index >= Sheets.Count) throw new ArgumentOutOfRangeException("sheet");
            return Sheets[index];
        }

        public byte[] Save()
        {
            var sb = new StringBuilder(Magic).Append('\n');
            sb.Append("FONTS\t").Append(Escape(string.Join("\u0001", Fonts))).Append('\n');
            sb.Append("COLORS\t").Append(string.Join(",", Colors)).Append('\n');
            foreach (Sheet s in Sheets)
            {
                sb.Append("SHEET\t").Append(Escape(s.Name)).Append('\t').Append(s.Cols).Append('\t').Append(s.Rows).Append('\n');
                foreach (KeyValuePair<long, CellData> kv in s.Cells)
                {
                    CellData c = kv.Value;
                    sb.Append("CELL\t").Append(kv.Key >> 32).Append('\t').Append((int)kv.Key).Append('\t')
                      .Append(Escape(c.Text)).Append('\t').Append(Escape(c.Note)).Append('\t')
                      .Append(c.Number.HasValue ? c.Number.Value.ToString("R", CultureInfo.InvariantCulture) : "").Append('\t')
                      .Append(string.Join(",", c.Input, c.Align, c.TextStyle, c.Font, c.FontStyle, c.TextColor, c.BackColor,
                          c.ImageIndex, c.NumType, c.DateStyle, c.AutoZoom ? 1 : 0, c.PrintHide ? 1 : 0)).Append('\t')
                      .Append(c.FontSize.ToString("R", CultureInfo.InvariantCulture)).Append('\t')
                      .Append(Escape(c.DropList)).Append('\n');
                }
            }
            return Encoding.UTF8.GetBytes(sb.ToString());
        }

        /// <summary>A workbook read from data this stand-in wrote, or null for other data.</summary>
        public static Workbook Load(byte[] data)
        {
            if (data == null) return null;
            string text = Encoding.UTF8.GetString(data);
            if (!text.StartsWith(Magic + "\n", StringComparison.Ordinal)) return null;
            var wb = new Workbook();
            wb.Sheets.Clear();
            Sheet sheet = null;
            foreach (string line in text.Split('\n'))
            {
                string[] f = line.Split('\t');
                switch (f[0])
                {
                    case "FONTS":
                        wb.Fonts.Clear();
                        wb.Fonts.AddRange(Unescape(f[1]).Split('\u0001'));
                        break;
                    case "COLORS":
                        wb.Colors.Clear();
                        foreach (string c in f[1].Split(',')) wb.Colors.Add(int.Parse(c, CultureInfo.InvariantCulture));
                        break;
                    case "SHEET":
                        sheet = new Sheet { Name = Unescape(f[1]), Cols = int.Parse(f[2]), Rows = int.Parse(f[3]) };
                        wb.Sheets.Add(sheet);
                        break;
                    case "CELL":
                        CellData c2 = sheet.Get(int.Parse(f[1]), int.Parse(f[2]));
                        c2.Text = Unescape(f[3]);
                        c2.Note = Unescape(f[4]);
                        if (f[5] != "") c2.Number = double.Parse(f[5], CultureInfo.InvariantCulture);
                        int[] n = Array.ConvertAll(f[6].Split(','), int.Parse);
                        c2.Input = n[0]; c2.Align = n[1]; c2.TextStyle = n[2]; c2.Font = n[3]; c2.FontStyle = n[4];
                        c2.TextColor = n[5]; c2.BackColor = n[6]; c2.ImageIndex = n[7]; c2.NumType = n[8]; c2.DateStyle = n[9];
                        c2.AutoZoom = n[10] != 0; c2.PrintHide = n[11] != 0;
                        c2.FontSize = float.Parse(f[7], CultureInfo.InvariantCulture);
                        c2.DropList = Unescape(f[8]);
                        break;
                }
            }
            if (wb.Sheets.Count == 0) wb.Sheets.Add(new Sheet { Name = "Sheet1" });
            return wb;
        }

        public static Workbook LoadFile(string path)
        {
            path = path.Replace('\\', Path.DirectorySeparatorChar);
            return File.Exists(path) ? Load(File.ReadAllBytes(path)) : null;
        }

        private static string Escape(string s)
        {
            return s.Replace("\\", "\\\\").Replace("\t", "\\t").Replace("\n", "\\n").Replace("\r", "\\r");
        }

        private static string Unescape(string s)
        {
            var sb = new StringBuilder();
            for (int i = 0; i < s.Length; i++)
            {
                if (s[i] != '\\' || i + 1 == s.Length) { sb.Append(s[i]); continue; }
                char e = s[++i];
                sb.Append(e == 't' ? '\t' : e == 'n' ? '\n' : e == 'r' ? '\r' : e);
            }
            return sb.ToString();
        }
    }
}
