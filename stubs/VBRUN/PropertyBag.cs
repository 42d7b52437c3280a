// Stand-in for the VB6 run-time type library VBRUN (msvbvm60): only the PropertyBag interface, which
// the ImageShow control's ReadProperties/WriteProperties events pass.
using System.Runtime.InteropServices;

namespace VBRUN
{
    [ComVisible(true), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface PropertyBag
    {
        object ReadProperty(string Name, object DefaultValue = null);
        void WriteProperty(string Name, object Value, object DefaultValue = null);
    }
}
