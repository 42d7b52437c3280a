/*
 * Declares the IDispatch event interface of an image-display COM control, plus one managed
 * delegate for each of its events, so that .NET code can receive the control's notifications. The
 * interface is imported, not implemented here. COM callers raise each event through the DispId on
 * its method. The matching delegate signatures let handlers attach. Mouse events pass the button,
 * shift state and coordinates by reference, and the property events pass a VBRUN PropertyBag.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using VBRUN;

namespace ShowImg
{
    /// <summary>
    /// FHidden keeps the interface out of type-library browsers, FNonExtensible bars adding members
    /// at run time, and calls are late-bound through IDispatch only.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
    [Guid("778E46B1-539C-45FE-94B1-069F87CF7781")]
    [ComImport]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __ImageShow
    {
        /// <summary>
        /// Calls are matched to members by dispatch identifier, not by declaration order, so each
        /// number must stay as the COM side assigns it.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click();
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DblClick();
        /// <summary>
        /// Parameters are by reference, so a handler can change the values the control sees after
        /// the event returns.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseMove([In] [Out] ref short Button, [In] [Out] ref short Shift, [In] [Out] ref float x, [In] [Out] ref float y);
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Resize();
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void WriteProperties([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref PropertyBag PropBag);
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ReadProperties([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref PropertyBag PropBag);
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseDown([In] [Out] ref short Button, [In] [Out] ref short Shift, [In] [Out] ref float x, [In] [Out] ref float y);
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseUp([In] [Out] ref short Button, [In] [Out] ref short Shift, [In] [Out] ref float x, [In] [Out] ref float y);
    }
    
    /// <summary>
    /// ComVisible(false) hides these delegates from COM. They serve managed handlers only and
    /// mirror the interface signatures one to one.
    /// </summary>
    [ComVisible(false)]
    public delegate void __ImageShow_ClickEventHandler();
    
    [ComVisible(false)]
    public delegate void __ImageShow_DblClickEventHandler();
    
    [ComVisible(false)]
    public delegate void __ImageShow_MouseMoveEventHandler([In] [Out] ref short Button, [In] [Out] ref short Shift, [In] [Out] ref float x, [In] [Out] ref float y);
    
    [ComVisible(false)]
    public delegate void __ImageShow_ResizeEventHandler();
    
    [ComVisible(false)]
    public delegate void __ImageShow_WritePropertiesEventHandler([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref PropertyBag PropBag);
    
    [ComVisible(false)]
    public delegate void __ImageShow_ReadPropertiesEventHandler([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref PropertyBag PropBag);
    
    [ComVisible(false)]
    public delegate void __ImageShow_MouseDownEventHandler([In] [Out] ref short Button, [In] [Out] ref short Shift, [In] [Out] ref float x, [In] [Out] ref float y);
    
    [ComVisible(false)]
    public delegate void __ImageShow_MouseUpEventHandler([In] [Out] ref short Button, [In] [Out] ref short Shift, [In] [Out] ref float x, [In] [Out] ref float y);
}
