using System.Runtime.InteropServices;

namespace ShowImg
{
    /// <summary>
    /// The coclass interface of the ImageShow control: the default interface _ImageShow with the
    /// control's events.
    /// </summary>
    [ComImport, Guid("EC922D5D-CC9B-4294-B2C4-F2019565F5C8"), CoClass(typeof(ImageShowClass))]
    public interface ImageShow : _ImageShow, __ImageShow_Event
    {
    }

    /// <summary>
    /// The .NET form of the control's source interface __ImageShow: one event per method.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(__ImageShow), typeof(__ImageShow_EventProvider))]
    public interface __ImageShow_Event
    {
        event __ImageShow_ClickEventHandler Click;
        event __ImageShow_DblClickEventHandler DblClick;
        event __ImageShow_MouseMoveEventHandler MouseMove;
        event __ImageShow_ResizeEventHandler Resize;
        event __ImageShow_WritePropertiesEventHandler WriteProperties;
        event __ImageShow_ReadPropertiesEventHandler ReadProperties;
        event __ImageShow_MouseDownEventHandler MouseDown;
        event __ImageShow_MouseUpEventHandler MouseUp;
    }

    public partial class ImageShowClass
    {
        public virtual extern event __ImageShow_ClickEventHandler Click;
        public virtual extern event __ImageShow_DblClickEventHandler DblClick;
        public virtual extern event __ImageShow_MouseMoveEventHandler MouseMove;
        public virtual extern event __ImageShow_ResizeEventHandler Resize;
        public virtual extern event __ImageShow_WritePropertiesEventHandler WriteProperties;
        public virtual extern event __ImageShow_ReadPropertiesEventHandler ReadProperties;
        public virtual extern event __ImageShow_MouseDownEventHandler MouseDown;
        public virtual extern event __ImageShow_MouseUpEventHandler MouseUp;
    }
}
