// Stand-in for DevExpress DevExpress.Skins: the skin registry; forms keep the Windows Forms look, so enabling form skins only records it.
using System.Collections.Generic;

namespace DevExpress.Skins
{
    public partial class SkinManager
    {
        public static SkinManager Default { get; } = new SkinManager();
        internal static bool FormSkinsEnabled { get; private set; }
        public static void EnableFormSkins() => FormSkinsEnabled = true;
        internal readonly List<string> Names = new List<string> { "DevExpress Style" };
        internal void Register(params string[] names) { foreach (var n in names) if (!Names.Contains(n)) Names.Add(n); }
    }
}
