/*
 * Adapts a COM object's connection-point events to .NET events for eight events: Click, DblClick,
 * MouseMove, Resize, WriteProperties, ReadProperties, MouseDown and MouseUp. The connection is
 * made lazily: the first handler added finds the connection point on the container given to the
 * constructor. Every added handler gets its own sink helper, advised separately and kept with its
 * cookie in a shared list. Removing a handler unadvises the first helper whose slot for that event
 * holds a matching delegate; when the list held one helper, the connection point is released and
 * the state reset, so a later add starts over. Dispose unadvises every remaining helper, and all
 * add, remove and release steps lock on the instance.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;
namespace ShowImg
{
	internal sealed partial class __ImageShow_EventProvider : __ImageShow_Event, System.IDisposable
	{

		/// <summary>
		/// Container the source object was cast to in the constructor; Init asks it for the
		/// connection point, and it is kept for the provider's lifetime, so repeated connect and
		/// disconnect cycles reuse it.
		/// </summary>
		System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// One sink helper per added handler, in add order; null before the first add and after the
		/// connection is torn down, which the remove accessors check for.
		/// </summary>
		System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Connection point for the event interface; null means not connected, and each add
		/// accessor tests it to decide whether Init must run first.
		/// </summary>
		System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Must run only after the constructor has set the container; it replaces the helper list
		/// with an empty one, which is why callers run it only while the connection point is null.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
			// Interface ID of the outgoing event interface to look up; it must match the ID the
			// source exposes or FindConnectionPoint fails.
			Guid connectionPointGuid = new System.Guid(0x778E46B1, 0x539C, 0x45FE, 0x94, 0xB1, 0x6, 0x9F, 0x87, 0xCF, 0x77, 0x81);
			// A failure HRESULT here surfaces as an exception, so the add that triggered Init
			// fails before any helper is created or advised.
			m_ConnectionPointContainer.FindConnectionPoint(ref connectionPointGuid, out tempConnectionPoint);
			m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)tempConnectionPoint;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		/// <summary>
		/// Each add makes a separate Advise subscription, so adding the same delegate twice yields
		/// two helpers and two cookies, and each remove takes out only one of them.
		/// </summary>
		public event __ImageShow_ClickEventHandler Click
		{
			add
			{
				lock (this)
				{
					__ImageShow_SinkHelper oSinkHelper;
					int tempCookie;
					// First handler after construction or after teardown: connect and create a
					// fresh helper list.
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					oSinkHelper = new __ImageShow_SinkHelper();
					tempCookie = 0;
					// Advise registers the helper with the source and returns the cookie
					// identifying this subscription; if it throws, nothing is added to the list.
					m_ConnectionPoint.Advise(oSinkHelper, out tempCookie);
					// The cookie is kept on the helper so that remove and ReleaseAllSinkHelpers
					// can unadvise exactly this subscription; only the helper's Click slot is set.
					oSinkHelper.m_dwCookie = tempCookie;
					oSinkHelper.m_ClickDelegate = value;
					m_aEventSinkHelpers.Add(oSinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					// Removing null does nothing, as with ordinary .NET events.
					if (value != null)
					{
						int index = 0;
						// A null list means no handler was ever added or the connection was
						// already torn down, so there is nothing to remove.
						if (m_aEventSinkHelpers != null)
						{
							// cnt is the count before removal, so cnt == 1 below means this
							// removal empties the list.
							int cnt = m_aEventSinkHelpers.Count;
							while (index < cnt)
							{
								__ImageShow_SinkHelper oSinkHelper = (__ImageShow_SinkHelper)m_aEventSinkHelpers[index];
								// Helpers created for other events have a null Click slot and are
								// skipped.
								if (oSinkHelper.m_ClickDelegate != null)
								{
									// Delegate equality compares target and method, so a newly
									// created delegate for the same method on the same object
									// matches.
									if (oSinkHelper.m_ClickDelegate.Equals(value) == true)
									{
										// Example: handlers A for Click and B for MouseMove give a
										// list of two; removing A takes index 0 with cnt 2,
										// unadvises its cookie and keeps the connection; removing
										// B then sees cnt 1 and tears the connection down.
										m_aEventSinkHelpers.RemoveAt(index);
										m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
										// Last subscription gone: release the runtime's reference
										// to the connection point and null both fields so the next
										// add runs Init again.
										if (cnt == 1)
										{
											Marshal.ReleaseComObject(m_ConnectionPoint);
											m_ConnectionPoint = null;
											m_aEventSinkHelpers = null;
										}
										// Only the first match is removed, one per remove call.
										break;
									}
								}
								index++;
							}
						}
					}
				}
			}
		}
		/// <summary>
		/// Same pattern as Click, storing the handler in the helper's DblClick slot and matching
		/// only that slot on remove.
		/// </summary>
		public event __ImageShow_DblClickEventHandler DblClick
		{
			add
			{
				lock (this)
				{
					__ImageShow_SinkHelper oSinkHelper;
					int tempCookie;
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					oSinkHelper = new __ImageShow_SinkHelper();
					tempCookie = 0;
					m_ConnectionPoint.Advise(oSinkHelper, out tempCookie);
					oSinkHelper.m_dwCookie = tempCookie;
					oSinkHelper.m_DblClickDelegate = value;
					m_aEventSinkHelpers.Add(oSinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (value != null)
					{
						int index = 0;
						if (m_aEventSinkHelpers != null)
						{
							int cnt = m_aEventSinkHelpers.Count;
							while (index < cnt)
							{
								__ImageShow_SinkHelper oSinkHelper = (__ImageShow_SinkHelper)m_aEventSinkHelpers[index];
								if (oSinkHelper.m_DblClickDelegate != null)
								{
									if (oSinkHelper.m_DblClickDelegate.Equals(value) == true)
									{
										m_aEventSinkHelpers.RemoveAt(index);
										m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
										if (cnt == 1)
										{
											Marshal.ReleaseComObject(m_ConnectionPoint);
											m_ConnectionPoint = null;
											m_aEventSinkHelpers = null;
										}
										break;
									}
								}
								index++;
							}
						}
					}
				}
			}
		}
		/// <summary>
		/// Same pattern as Click, using the helper's MouseMove slot for both add and remove.
		/// </summary>
		public event __ImageShow_MouseMoveEventHandler MouseMove
		{
			add
			{
				lock (this)
				{
					__ImageShow_SinkHelper oSinkHelper;
					int tempCookie;
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					oSinkHelper = new __ImageShow_SinkHelper();
					tempCookie = 0;
					m_ConnectionPoint.Advise(oSinkHelper, out tempCookie);
					oSinkHelper.m_dwCookie = tempCookie;
					oSinkHelper.m_MouseMoveDelegate = value;
					m_aEventSinkHelpers.Add(oSinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (value != null)
					{
						int index = 0;
						if (m_aEventSinkHelpers != null)
						{
							int cnt = m_aEventSinkHelpers.Count;
							while (index < cnt)
							{
								__ImageShow_SinkHelper oSinkHelper = (__ImageShow_SinkHelper)m_aEventSinkHelpers[index];
								if (oSinkHelper.m_MouseMoveDelegate != null)
								{
									if (oSinkHelper.m_MouseMoveDelegate.Equals(value) == true)
									{
										m_aEventSinkHelpers.RemoveAt(index);
										m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
										if (cnt == 1)
										{
											Marshal.ReleaseComObject(m_ConnectionPoint);
											m_ConnectionPoint = null;
											m_aEventSinkHelpers = null;
										}
										break;
									}
								}
								index++;
							}
						}
					}
				}
			}
		}
		/// <summary>
		/// Same pattern as Click, using the helper's Resize slot for both add and remove.
		/// </summary>
		public event __ImageShow_ResizeEventHandler Resize
		{
			add
			{
				lock (this)
				{
					__ImageShow_SinkHelper oSinkHelper;
					int tempCookie;
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					oSinkHelper = new __ImageShow_SinkHelper();
					tempCookie = 0;
					m_ConnectionPoint.Advise(oSinkHelper, out tempCookie);
					oSinkHelper.m_dwCookie = tempCookie;
					oSinkHelper.m_ResizeDelegate = value;
					m_aEventSinkHelpers.Add(oSinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (value != null)
					{
						int index = 0;
						if (m_aEventSinkHelpers != null)
						{
							int cnt = m_aEventSinkHelpers.Count;
							while (index < cnt)
							{
								__ImageShow_SinkHelper oSinkHelper = (__ImageShow_SinkHelper)m_aEventSinkHelpers[index];
								if (oSinkHelper.m_ResizeDelegate != null)
								{
									if (oSinkHelper.m_ResizeDelegate.Equals(value) == true)
									{
										m_aEventSinkHelpers.RemoveAt(index);
										m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
										if (cnt == 1)
										{
											Marshal.ReleaseComObject(m_ConnectionPoint);
											m_ConnectionPoint = null;
											m_aEventSinkHelpers = null;
										}
										break;
									}
								}
								index++;
							}
						}
					}
				}
			}
		}
		/// <summary>
		/// Same pattern as Click, using the helper's WriteProperties slot for both add and remove.
		/// </summary>
		public event __ImageShow_WritePropertiesEventHandler WriteProperties
		{
			add
			{
				lock (this)
				{
					__ImageShow_SinkHelper oSinkHelper;
					int tempCookie;
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					oSinkHelper = new __ImageShow_SinkHelper();
					tempCookie = 0;
					m_ConnectionPoint.Advise(oSinkHelper, out tempCookie);
					oSinkHelper.m_dwCookie = tempCookie;
					oSinkHelper.m_WritePropertiesDelegate = value;
					m_aEventSinkHelpers.Add(oSinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (value != null)
					{
						int index = 0;
						if (m_aEventSinkHelpers != null)
						{
							int cnt = m_aEventSinkHelpers.Count;
							while (index < cnt)
							{
								__ImageShow_SinkHelper oSinkHelper = (__ImageShow_SinkHelper)m_aEventSinkHelpers[index];
								if (oSinkHelper.m_WritePropertiesDelegate != null)
								{
									if (oSinkHelper.m_WritePropertiesDelegate.Equals(value) == true)
									{
										m_aEventSinkHelpers.RemoveAt(index);
										m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
										if (cnt == 1)
										{
											Marshal.ReleaseComObject(m_ConnectionPoint);
											m_ConnectionPoint = null;
											m_aEventSinkHelpers = null;
										}
										break;
									}
								}
								index++;
							}
						}
					}
				}
			}
		}
		/// <summary>
		/// Same pattern as Click, using the helper's ReadProperties slot for both add and remove.
		/// </summary>
		public event __ImageShow_ReadPropertiesEventHandler ReadProperties
		{
			add
			{
				lock (this)
				{
					__ImageShow_SinkHelper oSinkHelper;
					int tempCookie;
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					oSinkHelper = new __ImageShow_SinkHelper();
					tempCookie = 0;
					m_ConnectionPoint.Advise(oSinkHelper, out tempCookie);
					oSinkHelper.m_dwCookie = tempCookie;
					oSinkHelper.m_ReadPropertiesDelegate = value;
					m_aEventSinkHelpers.Add(oSinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (value != null)
					{
						int index = 0;
						if (m_aEventSinkHelpers != null)
						{
							int cnt = m_aEventSinkHelpers.Count;
							while (index < cnt)
							{
								__ImageShow_SinkHelper oSinkHelper = (__ImageShow_SinkHelper)m_aEventSinkHelpers[index];
								if (oSinkHelper.m_ReadPropertiesDelegate != null)
								{
									if (oSinkHelper.m_ReadPropertiesDelegate.Equals(value) == true)
									{
										m_aEventSinkHelpers.RemoveAt(index);
										m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
										if (cnt == 1)
										{
											Marshal.ReleaseComObject(m_ConnectionPoint);
											m_ConnectionPoint = null;
											m_aEventSinkHelpers = null;
										}
										break;
									}
								}
								index++;
							}
						}
					}
				}
			}
		}
		/// <summary>
		/// Same pattern as Click, using the helper's MouseDown slot for both add and remove.
		/// </summary>
		public event __ImageShow_MouseDownEventHandler MouseDown
		{
			add
			{
				lock (this)
				{
					__ImageShow_SinkHelper oSinkHelper;
					int tempCookie;
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					oSinkHelper = new __ImageShow_SinkHelper();
					tempCookie = 0;
					m_ConnectionPoint.Advise(oSinkHelper, out tempCookie);
					oSinkHelper.m_dwCookie = tempCookie;
					oSinkHelper.m_MouseDownDelegate = value;
					m_aEventSinkHelpers.Add(oSinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (value != null)
					{
						int index = 0;
						if (m_aEventSinkHelpers != null)
						{
							int cnt = m_aEventSinkHelpers.Count;
							while (index < cnt)
							{
								__ImageShow_SinkHelper oSinkHelper = (__ImageShow_SinkHelper)m_aEventSinkHelpers[index];
								if (oSinkHelper.m_MouseDownDelegate != null)
								{
									if (oSinkHelper.m_MouseDownDelegate.Equals(value) == true)
									{
										m_aEventSinkHelpers.RemoveAt(index);
										m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
										if (cnt == 1)
										{
											Marshal.ReleaseComObject(m_ConnectionPoint);
											m_ConnectionPoint = null;
											m_aEventSinkHelpers = null;
										}
										break;
									}
								}
								index++;
							}
						}
					}
				}
			}
		}
		/// <summary>
		/// Same pattern as Click, using the helper's MouseUp slot for both add and remove.
		/// </summary>
		public event __ImageShow_MouseUpEventHandler MouseUp
		{
			add
			{
				lock (this)
				{
					__ImageShow_SinkHelper oSinkHelper;
					int tempCookie;
					if (m_ConnectionPoint == null)
					{
						Init();
					}
					oSinkHelper = new __ImageShow_SinkHelper();
					tempCookie = 0;
					m_ConnectionPoint.Advise(oSinkHelper, out tempCookie);
					oSinkHelper.m_dwCookie = tempCookie;
					oSinkHelper.m_MouseUpDelegate = value;
					m_aEventSinkHelpers.Add(oSinkHelper);
				}
			}
			remove
			{
				lock (this)
				{
					if (value != null)
					{
						int index = 0;
						if (m_aEventSinkHelpers != null)
						{
							int cnt = m_aEventSinkHelpers.Count;
							while (index < cnt)
							{
								__ImageShow_SinkHelper oSinkHelper = (__ImageShow_SinkHelper)m_aEventSinkHelpers[index];
								if (oSinkHelper.m_MouseUpDelegate != null)
								{
									if (oSinkHelper.m_MouseUpDelegate.Equals(value) == true)
									{
										m_aEventSinkHelpers.RemoveAt(index);
										m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
										if (cnt == 1)
										{
											Marshal.ReleaseComObject(m_ConnectionPoint);
											m_ConnectionPoint = null;
											m_aEventSinkHelpers = null;
										}
										break;
									}
								}
								index++;
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// The cast queries the source for IConnectionPointContainer and throws
		/// InvalidCastException if it lacks that interface; no connection is made until the first
		/// handler is added.
		/// </summary>
		public __ImageShow_EventProvider(object container)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
		}
		#region IDispose Support
		/// <summary>
		/// Disconnects all handlers; adding a handler afterwards reconnects through Init because
		/// the fields are reset.
		/// </summary>
		public void Dispose()
		{
			ReleaseAllSinkHelpers();
			GC.SuppressFinalize(this);
		}
		/// <summary>
		/// Unadvises every helper's cookie, then releases the connection point and clears both
		/// fields, leaving the same state as before the first add.
		/// </summary>
		private void ReleaseAllSinkHelpers()
		{
			lock (this)
			{
				// A null connection point means nothing is connected, so calling this twice, or
				// before any add, does nothing.
				if (m_ConnectionPoint != null)
				{
					int cnt = m_aEventSinkHelpers.Count;
					for (int i = 0; i < cnt; i++)
					{
						__ImageShow_SinkHelper oSinkHelper = (__ImageShow_SinkHelper)m_aEventSinkHelpers[i];
						m_ConnectionPoint.Unadvise(oSinkHelper.m_dwCookie);
					}
					// Released only after all cookies are unadvised, since each Unadvise call goes
					// through this connection point.
					Marshal.ReleaseComObject(m_ConnectionPoint);
					m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
				}
			}
		}
		#endregion
	}
}
