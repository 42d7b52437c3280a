using System.Drawing;
using System.Resources;

namespace GarlaVik.Properties
{
    /// <summary>The project's resources (Properties/Resources.resx).</summary>
    internal static class Resources
    {
        private static ResourceManager _manager;

        internal static ResourceManager ResourceManager
        {
            get { return _manager ?? (_manager = new ResourceManager("GarlaVik.Properties.Resources", typeof(Resources).Assembly)); }
        }

        /// <summary>Background picture of the login dialogs; none when the picture is not in the resources.</summary>
        internal static Image login_small
        {
            get { return (Image)ResourceManager.GetObject("login_small"); }
        }
    }
}
