/*
 * Declares the COM interop surface for an ActiveX image-viewing control: the interfaces managed
 * code calls it through, an enum and a struct it exchanges, and the sink class that receives its
 * events. Calls go from managed code through ImageShowClass, whose extern methods the runtime
 * forwards to the COM object by DispId. Events travel the other way: the control calls methods on
 * __ImageShow_SinkHelper, and each method forwards to its matching delegate field if that field is
 * set.
 */
namespace ShowImg
{
	using System;
	using System.Runtime.InteropServices;


	/// <summary>
	/// Hidden from type-library browsers and given no class interface, so COM sees this class only
	/// through the __ImageShow interface it implements.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
	public sealed class __ImageShow_SinkHelper : __ImageShow
	{
		/// <summary>
		/// Each delegate field is public and starts null, and a null field means the control's
		/// matching event is silently ignored.
		/// </summary>
		public __ImageShow_ClickEventHandler m_ClickDelegate;
		public __ImageShow_DblClickEventHandler m_DblClickDelegate;
		public __ImageShow_MouseMoveEventHandler m_MouseMoveDelegate;
		public __ImageShow_ResizeEventHandler m_ResizeDelegate;
		public __ImageShow_WritePropertiesEventHandler m_WritePropertiesDelegate;
		public __ImageShow_ReadPropertiesEventHandler m_ReadPropertiesDelegate;
		public __ImageShow_MouseDownEventHandler m_MouseDownDelegate;
		public __ImageShow_MouseUpEventHandler m_MouseUpDelegate;
		/// <summary>
		/// The constructor sets this to zero, and no code in this class reads or changes it after
		/// that.
		/// </summary>
		public int m_dwCookie;

		public void Click()
		{
			// Copying the field to a local first keeps a handler cleared by another thread between
			// the null check and the call from causing a null dereference. Every other event
			// method here uses the same pattern.
			__ImageShow_ClickEventHandler eventHandler = m_ClickDelegate;
			if (eventHandler != null)
			{
				eventHandler();
			}
		}

		public void DblClick()
		{
			__ImageShow_DblClickEventHandler eventHandler = m_DblClickDelegate;
			if (eventHandler != null)
			{
				eventHandler();
			}
		}

		public void MouseMove(ref short a, ref short b, ref float c, ref float d)
		{
			__ImageShow_MouseMoveEventHandler eventHandler = m_MouseMoveDelegate;
			if (eventHandler != null)
			{
				// The arguments are passed on by reference, so any values the handler writes back
				// reach the control that raised the event.
				eventHandler(ref a, ref b, ref c, ref d);
			}
		}

		public void Resize()
		{
			__ImageShow_ResizeEventHandler eventHandler = m_ResizeDelegate;
			if (eventHandler != null)
			{
				eventHandler();
			}
		}

		/// <summary>
		/// The property bag is handed to the handler by reference and unchanged, so the handler may
		/// replace it.
		/// </summary>
		public void WriteProperties(ref VBRUN.PropertyBag a)
		{
			__ImageShow_WritePropertiesEventHandler eventHandler = m_WritePropertiesDelegate;
			if (eventHandler != null)
			{
				eventHandler(ref a);
			}
		}

		public void ReadProperties(ref VBRUN.PropertyBag a)
		{
			__ImageShow_ReadPropertiesEventHandler eventHandler = m_ReadPropertiesDelegate;
			if (eventHandler != null)
			{
				eventHandler(ref a);
			}
		}

		public void MouseDown(ref short a, ref short b, ref float c, ref float d)
		{
			__ImageShow_MouseDownEventHandler eventHandler = m_MouseDownDelegate;
			if (eventHandler != null)
			{
				eventHandler(ref a, ref b, ref c, ref d);
			}
		}

		public void MouseUp(ref short a, ref short b, ref float c, ref float d)
		{
			__ImageShow_MouseUpEventHandler eventHandler = m_MouseUpDelegate;
			if (eventHandler != null)
			{
				eventHandler(ref a, ref b, ref c, ref d);
			}
		}


		//
		// ctor
		//
		internal __ImageShow_SinkHelper()
		{
			// Because every field starts empty, no event reaches managed code until a delegate is
			// assigned to it.
			m_dwCookie = 0;
			m_ClickDelegate = null;
			m_DblClickDelegate = null;
			m_MouseMoveDelegate = null;
			m_ResizeDelegate = null;
			m_WritePropertiesDelegate = null;
			m_ReadPropertiesDelegate = null;
			m_MouseDownDelegate = null;
			m_MouseUpDelegate = null;
		}
	}

	[Guid("B16C0A2B-5961-4E40-822B-6794744C4D9E")]
	public enum AppearanceEnum
	{
		/// <summary>
		/// Implicit numbering gives FLAT the value 0 and D3 the value 1, and these integers are
		/// what cross the COM boundary.
		/// </summary>
		FLAT,
		D3
	}


	/// <summary>
	/// Sequential layout with 2-byte packing puts x at offset 0 and y at offset 2, so the struct
	/// occupies exactly 4 bytes.
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack = 2), Guid("006C8C61-FE93-428F-8B48-FB8ACD910CAE")]
	public struct MyPoint
	{
		public short x;
		public short y;
	}

	[ComImport, TypeLibType((short)4304), Guid("EC922D5D-CC9B-4294-B2C4-F2019565F5C8")]
	public interface _ImageShow
	{
		/// <summary>
		/// The string is marshaled as a BSTR in both directions, so the control may change it and
		/// the caller sees the new text. When it is omitted, it defaults to an empty string.
		/// </summary>
		[DispId(1610809368)]
		void ShowImage([In, Out, MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("")] ref string imgName);

		[DispId(1610809390)]
		void ClearPic();
	}

	[ComImport, TypeLibType((short)16), Guid("0994531D-7B0C-461A-9C85-6AC258B46E54")]
	public interface ImageShow___v0
	{
		/// <summary>
		/// The color is carried as a 32-bit unsigned integer that the COM side types as OLE_COLOR.
		/// </summary>
		[DispId(1745027074), ComAliasName("stdole.OLE_COLOR")]
		uint BackColor
		{
			[DispId(1745027074)]
			[return: ComAliasName("stdole.OLE_COLOR")]
			get;
			[DispId(1745027074)]
			[param: In]
			[param: ComAliasName("stdole.OLE_COLOR")]
			set;
		}

		[DispId(1745027073)]
		AppearanceEnum Appearance
		{
			[DispId(1745027073)]
			get;
			[DispId(1745027073)]
			[param: In]
			set;
		}

		[DispId(1745027072)]
		string FileName
		{
			[DispId(1745027072)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[DispId(1745027072)]
			[param: In]
			[param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(1610809368)]
		void ShowImage([In, Out, MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("")] ref string imgName);

		[DispId(1610809390)]
		void ClearPic();

		[DispId(1745027119)]
		bool ToolVisible
		{
			[DispId(1745027119)]
			get;
			[DispId(1745027119)]
			[param: In]
			set;
		}
	}

	/// <summary>
	/// Declares the same members with the same DispIds as ImageShow___v0, so a call dispatched by
	/// DispId reaches the same member through either interface.
	/// </summary>
	[ComImport, TypeLibType((short)16), Guid("15EAD793-D54A-4B59-A97E-90CFBA90F8D8")]
	public interface ImageShow___v1
	{
		[DispId(1745027074), ComAliasName("stdole.OLE_COLOR")]
		uint BackColor
		{
			[DispId(1745027074)]
			[return: ComAliasName("stdole.OLE_COLOR")]
			get;
			[DispId(1745027074)]
			[param: In]
			[param: ComAliasName("stdole.OLE_COLOR")]
			set;
		}

		[DispId(1745027073)]
		AppearanceEnum Appearance
		{
			[DispId(1745027073)]
			get;
			[DispId(1745027073)]
			[param: In]
			set;
		}

		[DispId(1745027072)]
		string FileName
		{
			[DispId(1745027072)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[DispId(1745027072)]
			[param: In]
			[param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		[DispId(1610809368)]
		void ShowImage([In, Out, MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("")] ref string imgName);

		[DispId(1610809390)]
		void ClearPic();

		[DispId(1745027119)]
		bool ToolVisible
		{
			[DispId(1745027119)]
			get;
			[DispId(1745027119)]
			[param: In]
			set;
		}
	}

	[ComImport, Guid("1493A80C-824A-44EC-A8D2-7C1BC650CD32"), TypeLibType((short)32), ClassInterface((short)0), ComSourceInterfaces("ShowImg.__ImageShow\0\0")]
	public partial class ImageShowClass : _ImageShow, ImageShow, __ImageShow_Event
	{
		/// <summary>
		/// The method has no body because the class is a ComImport type, so the runtime supplies
		/// the call into the COM object.
		/// </summary>
		[DispId(1610809368)]
		public virtual extern void ShowImage([In, Out, MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("")] ref string imgName);

		[DispId(1610809390)]
		public virtual extern void ClearPic();
	}
}
