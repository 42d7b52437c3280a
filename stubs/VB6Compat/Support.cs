// Stand-in for Microsoft.VisualBasic.Compatibility.VB6's Support module (VB6.Format, twips,
// font changes): a standard module, so VB finds its members through the imported namespace.
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    [StandardModule]
    public static class Support
    {
        private const double TwipsPerInch = 1440.0;

        /// <summary>
        /// Hands on to Visual Basic's own Format. As in VB6, a numeric string is formatted as its
        /// number (Mono's Format gives "0.00" for Format("1.09", "0.00")).
        /// </summary>
        public static string Format(object Expression, string Style = "",
            FirstDayOfWeek DayOfWeek = FirstDayOfWeek.Sunday, FirstWeekOfYear WeekOfYear = FirstWeekOfYear.Jan1)
        {
            if (Expression is string && !string.IsNullOrEmpty(Style) && Information.IsNumeric(Expression))
                Expression = Conversions.ToDouble(Expression);
            return Strings.Format(Expression, Style);
        }

        public static double PixelsToTwipsX(double X) { return X * TwipsPerInch / Dpi(true); }
        public static double PixelsToTwipsY(double Y) { return Y * TwipsPerInch / Dpi(false); }

        public static Font FontChangeBold(Font CurrentFont, bool Bold) { return Restyle(CurrentFont, FontStyle.Bold, Bold); }
        public static Font FontChangeItalic(Font CurrentFont, bool Italic) { return Restyle(CurrentFont, FontStyle.Italic, Italic); }
        public static Font FontChangeUnderline(Font CurrentFont, bool Underline) { return Restyle(CurrentFont, FontStyle.Underline, Underline); }

        public static Font FontChangeName(Font CurrentFont, string Name)
        {
            return new Font(Name, CurrentFont.Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet);
        }

        public static Font FontChangeSize(Font CurrentFont, float Size)
        {
            return new Font(CurrentFont.FontFamily, Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet);
        }

        private static Font Restyle(Font font, FontStyle style, bool on)
        {
            return new Font(font, on ? font.Style | style : font.Style & ~style);
        }

        private static float Dpi(bool x)
        {
            using (var g = Graphics.FromHwnd(System.IntPtr.Zero))
                return x ? g.DpiX : g.DpiY;
        }
    }
}
