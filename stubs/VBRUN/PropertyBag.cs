// Stand-in for the VB6 run-time type library VBRUN (msvbvm60): only PropertyBag, which the
// ImageShow control's ReadProperties/WriteProperties events pass. A plain name/value store.
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace VBRUN
{
    [ComVisible(true), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface PropertyBag
    {
        object ReadProperty(string Name, object DefaultValue = null);
        void WriteProperty(string Name, object Value, object DefaultValue = null);
    }

    public class PropertyBagClass : PropertyBag
    {
        private readonly Dictionary<string, object> values = new Dictionary<string, object>();

        public object ReadProperty(string Name, object DefaultValue = null)
        {
            object value;
            return values.TryGetValue(Name, out value) ? value : DefaultValue;
        }

        public void WriteProperty(string Name, object Value, object DefaultValue = null)
        {
            values[Name] = Value;
        }
    }
}
