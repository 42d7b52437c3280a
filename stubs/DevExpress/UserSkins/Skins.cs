// Stand-in for DevExpress DevExpress.UserSkins: registering the extra skin sets adds their names to the skin registry.
namespace DevExpress.UserSkins
{
    public partial class OfficeSkins
    {
        public static void Register() => Skins.SkinManager.Default.Register("Office 2007 Blue", "Office 2007 Black", "Office 2007 Silver", "Office 2010 Blue", "Office 2010 Black", "Office 2010 Silver");
    }

    public partial class BonusSkins
    {
        public static void Register() => Skins.SkinManager.Default.Register("Coffee", "Liquid Sky", "Lilian", "Money Twins", "Stardust", "Black", "Blue", "Caramel");
    }
}
