// Stand-in for DevExpress DevExpress.LookAndFeel: look-and-feel settings (skin name and style); they keep the values given, and the skin names are only names here.
using System;
using System.ComponentModel;

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, Skin }

    public partial class UserLookAndFeel
    {
        static readonly UserLookAndFeel defaultLookAndFeel = new UserLookAndFeel { skinName = "DevExpress Style" };
        string skinName;
        public static UserLookAndFeel Default => defaultLookAndFeel;
        public event EventHandler StyleChanged;
        public string SkinName { get => skinName ?? (UseDefaultLookAndFeel && this != Default ? Default.SkinName : null); set { skinName = value; StyleChanged?.Invoke(this, EventArgs.Empty); } }
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public bool UseWindowsXPTheme { get; set; }
        public LookAndFeelStyle Style { get; set; } = LookAndFeelStyle.Skin;
        public string ActiveSkinName => SkinName ?? "";
        public void SetSkinStyle(string skinName) { Style = LookAndFeelStyle.Skin; SkinName = skinName; }
        public void SetDefaultStyle() { skinName = null; UseDefaultLookAndFeel = true; }
    }

    public partial class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel => UserLookAndFeel.Default;
    }
}
