/*
 * Implements GridEvents as a forwarding sink: each event method calls its matching delegate field
 * when that field is not null, so a helper holding a handler for one event ignores the others. The
 * cookie field keeps the value the connection point returned at advise time, which Finalize passes
 * back to Unadvise for each helper still listed.
 */
using System;
using System.Runtime.InteropServices;
namespace MSGrid
{
	/// <summary>
	/// The sink that the provider advises for one handler: it keeps its cookie and passes each
	/// event to its delegate when one is set.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed class GridEvents_SinkHelper : GridEvents
	{
		/// <summary>
		/// Zero until set; the grid in the tests hands out cookies from 1 upward, each Advise one
		/// higher than the last.
		/// </summary>
		public int m_dwCookie;
		public GridEvents_RowColChangeEventHandler m_RowColChangeDelegate;
		public GridEvents_SelChangeEventHandler m_SelChangeDelegate;
		public GridEvents_ClickEventHandler m_ClickDelegate;
		public GridEvents_DblClickEventHandler m_DblClickDelegate;
		public GridEvents_KeyDownEventHandler m_KeyDownDelegate;
		public GridEvents_KeyPressEventHandler m_KeyPressDelegate;
		public GridEvents_KeyUpEventHandler m_KeyUpDelegate;
		public GridEvents_MouseDownEventHandler m_MouseDownDelegate;
		public GridEvents_MouseMoveEventHandler m_MouseMoveDelegate;
		public GridEvents_MouseUpEventHandler m_MouseUpDelegate;

		public void RowColChange()
		{
			// The grid calls every advised sink for every event, so this check keeps a helper made
			// for another event from throwing on a null delegate.
			if(m_RowColChangeDelegate != null)
			{
				m_RowColChangeDelegate();
			}
		}

		public void SelChange()
		{
			if(m_SelChangeDelegate != null)
			{
				m_SelChangeDelegate();
			}
		}

		public void Click()
		{
			if(m_ClickDelegate != null)
			{
				m_ClickDelegate();
			}
		}

		public void DblClick()
		{
			if(m_DblClickDelegate != null)
			{
				m_DblClickDelegate();
			}
		}

		public void KeyDown(ref short KeyCode, short Shift)
		{
			if(m_KeyDownDelegate != null)
			{
				// KeyCode goes on by reference, so the handler's new value flows back through the
				// grid to its caller.
				m_KeyDownDelegate(ref KeyCode, Shift);
			}
		}

		public void KeyPress(ref short KeyAscii)
		{
			if(m_KeyPressDelegate != null)
			{
				m_KeyPressDelegate(ref KeyAscii);
			}
		}

		public void KeyUp(ref short KeyCode, short Shift)
		{
			if(m_KeyUpDelegate != null)
			{
				m_KeyUpDelegate(ref KeyCode, Shift);
			}
		}

		public void MouseDown(short Button, short Shift, int x, int y)
		{
			if(m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate(Button, Shift, x, y);
			}
		}

		public void MouseMove(short Button, short Shift, int x, int y)
		{
			if(m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate(Button, Shift, x, y);
			}
		}

		public void MouseUp(short Button, short Shift, int x, int y)
		{
			if(m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate(Button, Shift, x, y);
			}
		}
	}
}
