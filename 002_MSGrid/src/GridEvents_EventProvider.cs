/*
 * Connects a COM object's event connection point to .NET delegates for ten grid events. The
 * constructor only stores the container, and the first add of any event calls Init to look up the
 * connection point. Each add creates its own sink, advises it, keeps its cookie and appends it to
 * a shared list. Each remove unadvises the first matching sink, and when the last one goes it
 * releases the connection point and drops the list, so the next add starts again from Init. Every
 * add and remove runs under a lock on this instance, so the list and connection point change
 * together.
 */
using System;
using System.Runtime.InteropServices;
namespace MSGrid
{
	internal sealed partial class GridEvents_EventProvider : GridEvents_Event, IDisposable
	{
		#region GridEvents Event provider implementation 

		/// <summary>
		/// Set only by the constructor and kept for the object's lifetime, so Init can ask for the
		/// connection point again after the last handler has released it.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer = null;
		/// <summary>
		/// Holds one sink per add call, in add order, for all event kinds mixed. It is null before
		/// the first add and again after the last sink is removed; the remove methods test this to
		/// return early.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers = null;
		/// <summary>
		/// A null value means no connection is held. The add methods test this to decide whether
		/// Init must run first.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint = null;

		/// <summary>
		/// Runs only inside the lock and only when m_ConnectionPoint is null, so it never replaces
		/// a list that still holds live sinks. If FindConnectionPoint fails, the failure surfaces
		/// as an exception before m_ConnectionPoint is assigned, and the next add tries Init again.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint aPoint = null;
			// These bytes decide which outgoing interface's connection point is requested. Advise
			// only succeeds if the sink implements that same interface.
			System.Guid aGUID = new System.Guid(new byte[]{0x41,0x25,0x39,0xF4,0xFE,0xC,0x1B,0x10,0xB2,0x2E,0x00,0xAA,0x00,0x37,0xB2,0xFC});
			m_ConnectionPointContainer.FindConnectionPoint(ref aGUID, out aPoint);
			this.m_ConnectionPoint = aPoint;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		public void add_RowColChange(GridEvents_RowColChangeEventHandler handler)
		{
			
			// The lock keeps two threads from both seeing a null connection point and running Init
			// twice, or from changing the list while a remove is scanning it.
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				// Advise runs before the sink is stored. If it throws, the sink is never added, so
				// no cookie exists that a later remove would try to Unadvise. The cookie is kept on
				// the sink because Unadvise needs the exact value returned here to end this connection.
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				aSink.m_RowColChangeDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		/// <summary>
		/// Scans in add order and removes only the first sink whose RowColChange delegate equals
		/// the handler. A handler added twice got two sinks, so it needs two removes. An unknown
		/// handler, or a list that is already null, changes nothing.
		/// </summary>
		public void remove_RowColChange(GridEvents_RowColChangeEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers == null) return;
				// The count is read before RemoveAt. Because the loop breaks right after removing,
				// the stale bound never indexes past the shrunken list.
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					// Delegate Equals compares the target and the method, so a newly built
					// delegate over the same method and instance still matches the stored one.
					if(aSink.m_RowColChangeDelegate != null && aSink.m_RowColChangeDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						// aCount is the size before removal, so 1 means the list is now empty. For
						// example, adding one Click handler and removing it releases the
						// connection, and the next add of any event runs Init again.
						if (aCount == 1) 
						{
							// Nulling both fields after the release keeps later adds and removes
							// from touching the released object, and the null list makes removes
							// return early.
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_SelChange(GridEvents_SelChangeEventHandler handler)
		{
			
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				// Only the SelChange field is set on this sink, and that field is the one
				// remove_SelChange compares against; the sink's other delegate fields stay unset.
				aSink.m_SelChangeDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_SelChange(GridEvents_SelChangeEventHandler handler)
		{
			lock(this)
			{
				// A remove that arrives after the final cleanup, or before any add, returns here
				// without touching the connection point.
				if(m_aEventSinkHelpers == null) return;
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					if(aSink.m_SelChangeDelegate != null && aSink.m_SelChangeDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aCount == 1) 
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_Click(GridEvents_ClickEventHandler handler)
		{
			
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				aSink.m_ClickDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_Click(GridEvents_ClickEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers == null) return;
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					if(aSink.m_ClickDelegate != null && aSink.m_ClickDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aCount == 1) 
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		/// <summary>
		/// The same connection point serves every event kind. Adding a DblClick handler after a
		/// Click handler reuses the open connection and appends a second sink with its own cookie.
		/// </summary>
		public void add_DblClick(GridEvents_DblClickEventHandler handler)
		{
			
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				aSink.m_DblClickDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_DblClick(GridEvents_DblClickEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers == null) return;
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					// A sink added for another event leaves this field null, so the null check
					// skips it and only DblClick sinks can match.
					if(aSink.m_DblClickDelegate != null && aSink.m_DblClickDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aCount == 1) 
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_KeyDown(GridEvents_KeyDownEventHandler handler)
		{
			
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				aSink.m_KeyDownDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_KeyDown(GridEvents_KeyDownEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers == null) return;
				// Count includes sinks for every event kind, so removing the last KeyDown handler
				// only releases the connection when no handler of any kind remains.
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					if(aSink.m_KeyDownDelegate != null && aSink.m_KeyDownDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						// The cookie comes from the sink's own Advise call. Each sink therefore
						// ends only its own connection and leaves the other sinks advised.
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aCount == 1) 
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_KeyPress(GridEvents_KeyPressEventHandler handler)
		{
			
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				aSink.m_KeyPressDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_KeyPress(GridEvents_KeyPressEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers == null) return;
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					if(aSink.m_KeyPressDelegate != null && aSink.m_KeyPressDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aCount == 1) 
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_KeyUp(GridEvents_KeyUpEventHandler handler)
		{
			
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				aSink.m_KeyUpDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_KeyUp(GridEvents_KeyUpEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers == null) return;
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					if(aSink.m_KeyUpDelegate != null && aSink.m_KeyUpDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aCount == 1) 
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_MouseDown(GridEvents_MouseDownEventHandler handler)
		{
			
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				// As in the other adds, each call opens a separate COM connection. Two MouseDown
				// handlers produce two sinks, and each is called back on its own.
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				aSink.m_MouseDownDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_MouseDown(GridEvents_MouseDownEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers == null) return;
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					if(aSink.m_MouseDownDelegate != null && aSink.m_MouseDownDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aCount == 1) 
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_MouseMove(GridEvents_MouseMoveEventHandler handler)
		{
			
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				aSink.m_MouseMoveDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_MouseMove(GridEvents_MouseMoveEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers == null) return;
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					if(aSink.m_MouseMoveDelegate != null && aSink.m_MouseMoveDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						// Cleanup depends on the list size before removal, not on which event kind
						// was removed. The last sink of any kind triggers the release.
						if (aCount == 1) 
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		public void add_MouseUp(GridEvents_MouseUpEventHandler handler)
		{
			
			lock(this)
			{
				if(m_ConnectionPoint == null)
				{
					Init();
				}
				GridEvents_SinkHelper aSink = new GridEvents_SinkHelper();
				m_ConnectionPoint.Advise(aSink, out aSink.m_dwCookie);

				aSink.m_MouseUpDelegate = handler;

				m_aEventSinkHelpers.Add(aSink);
			}
		}
		public void remove_MouseUp(GridEvents_MouseUpEventHandler handler)
		{
			lock(this)
			{
				if(m_aEventSinkHelpers == null) return;
				int aCount = m_aEventSinkHelpers.Count;
				for(int i=0;i<aCount;i++)
				{
					GridEvents_SinkHelper aSink = (GridEvents_SinkHelper)m_aEventSinkHelpers[i];
					if(aSink.m_MouseUpDelegate != null && aSink.m_MouseUpDelegate.Equals(handler))
					{
						m_aEventSinkHelpers.RemoveAt(i);
						m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
						if (aCount == 1) 
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
		}
		#endregion
		
		/// <summary>
		/// Only casts and stores the container; no COM call happens until the first add. The cast
		/// throws InvalidCastException if the object lacks IConnectionPointContainer.
		/// </summary>
		public GridEvents_EventProvider(Object container)
		{
			this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
		}
		
		public void Dispose()
		{
			Finalize();
			// After Dispose has run, SuppressFinalize stops the garbage collector from queuing
			// this object for finalization.
			GC.SuppressFinalize(this);
		}

	}
}
