// Stand-in for DevExpress DevExpress.Tutorials: the colour lists and the font test that the book-style galleries (font and colour drop-downs) are filled from.
using System;
using System.Collections.Generic;
using System.Drawing;

namespace DevExpress.Tutorials
{
    /// <summary>The named colours: web colours (every named colour that is not a system colour) and system colours.</summary>
    public partial class ColorListBoxViewInfo
    {
        public static Color[] WebColors => Known(false);
        public static Color[] SystemColors => Known(true);

        static Color[] Known(bool system)
        {
            var list = new List<Color>();
            foreach (KnownColor k in Enum.GetValues(typeof(KnownColor)))
            {
                var c = Color.FromKnownColor(k);
                if (c.IsSystemColor == system) list.Add(c);
            }
            return list.ToArray();
        }
    }

    public partial class ControlUtils
    {
        static readonly string[] symbolFamilies = { "Symbol", "Wingdings", "Wingdings 2", "Wingdings 3", "Webdings", "Marlett", "MT Extra", "OpenSymbol", "Standard Symbols PS", "Dingbats", "D050000L" };

        /// <summary>True for a font whose characters are symbols (its character set or family says so).</summary>
        public static bool IsSymbolFont(Font font)
        {
            if (font == null) return false;
            if (font.GdiCharSet == 2) return true;
            return Array.Exists(symbolFamilies, n => string.Equals(n, font.FontFamily.Name, StringComparison.OrdinalIgnoreCase));
        }
    }
}
