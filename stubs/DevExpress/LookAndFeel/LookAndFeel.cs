// Stand-in for DevExpress DevExpress.LookAndFeel: look-and-feel settings (skin name and style); they keep the values given, and the skin names are only names here.
using System;
using System.ComponentModel;

namespace DevExpress.LookAndFeel
{

    public partial class UserLookAndFeel
    {
        static readonly UserLookAndFeel defaultLookAndFeel = new UserLookAndFeel { skinName = "DevExpress Style" };
        string skinName;
        public static UserLookAndFeel Default => defaultLookAndFeel;
        public string SkinName { get => skinName ?? (UseDefaultLookAndFeel && this != Default ? Default.SkinName : null); set => skinName = value; }
        public bool UseDefaultLookAndFeel { get; set; } = true;
        public string ActiveSkinName => SkinName ?? "";
        public void SetSkinStyle(string skinName) => SkinName = skinName;
    }

    public partial class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel => UserLookAndFeel.Default;
    }
}
