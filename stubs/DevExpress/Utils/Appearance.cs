// Stand-in for DevExpress DevExpress.Utils: appearance settings; they keep the values the forms give them, and a
// DevExpress control shows its own appearance's font and text colour (ShowOn).
using System;
using System.Drawing;
using Control = System.Windows.Forms.Control;

namespace DevExpress.Utils
{
    public partial class AppearanceOptions
    {
        public bool UseFont { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseTextOptions { get; set; }
        public bool UseImage { get; set; }
    }

    public partial class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public VertAlignment VAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
    }

    public partial class AppearanceObject
    {
        public static Font DefaultFont => Control.DefaultFont;
        Font font;
        Color foreColor;
        event Action Changed;
        public Font Font { get => font ?? DefaultFont; set { font = value; Changed?.Invoke(); } }
        public Color BackColor { get; set; }
        public Color BackColor2 { get; set; }
        public Color ForeColor { get => foreColor; set { foreColor = value; Changed?.Invoke(); } }
        public Color BorderColor { get; set; }
        public Image Image { get; set; }
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; } = new TextOptions();

        /// <summary>A DevExpress control paints its text in its own appearance, not in its container's font and colour
        /// (which a Windows Forms control takes): the font and fore colour this appearance is given, else the default
        /// font and the skin's text colour; now and whenever they change. A container passes them on to the Windows
        /// Forms controls in it; withFont false leaves a container's font to its own container.</summary>
        internal void ShowOn(Control control, Color skinText, bool withFont = true)
        {
            void Show()
            {
                if (withFont) control.Font = font ?? DefaultFont;
                control.ForeColor = foreColor.IsEmpty ? skinText : foreColor;
            }
            Show();
            Changed += Show;
        }
    }

    public partial class SerializableAppearanceObject : AppearanceObject { }
}
