// STAND-IN for the grid ActiveX control, which needs COM and Windows (there is no COM here).
// It is what a program's grid would be: the IConnectionPointContainer handed to the event
// provider, with one IConnectionPoint for the grid's event interface GridEvents. Advise keeps a
// sink under a new cookie, Unadvise drops it, and each Fire method calls its event on every sink
// still advised.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;
using MSGrid;
namespace Stubs
{
	public class GridControl : IConnectionPointContainer, IConnectionPoint
	{
		private readonly SortedDictionary<int, GridEvents> m_Sinks = new SortedDictionary<int, GridEvents>();
		private int m_LastCookie = 0;

		/// <summary>How many sinks are advised now.</summary>
		public int SinkCount
		{
			get { return m_Sinks.Count; }
		}

		public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
		{
			if(riid != typeof(GridEvents).GUID) throw new ArgumentException("The grid has no connection point for " + riid);
			ppCP = this;
		}

		public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
		{
			throw new NotSupportedException();
		}

		public void GetConnectionInterface(out Guid pIID)
		{
			pIID = typeof(GridEvents).GUID;
		}

		public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
		{
			ppCPC = this;
		}

		public void Advise(object pUnkSink, out int pdwCookie)
		{
			pdwCookie = ++m_LastCookie;
			m_Sinks.Add(pdwCookie, (GridEvents)pUnkSink);
		}

		public void Unadvise(int dwCookie)
		{
			m_Sinks.Remove(dwCookie);
		}

		public void EnumConnections(out IEnumConnections ppEnum)
		{
			throw new NotSupportedException();
		}

		// A copy, so that a handler may unsubscribe while its event fires.
		private List<GridEvents> Sinks()
		{
			return new List<GridEvents>(m_Sinks.Values);
		}

		public void FireRowColChange()
		{
			foreach(GridEvents aSink in Sinks()) aSink.RowColChange();
		}

		public void FireSelChange()
		{
			foreach(GridEvents aSink in Sinks()) aSink.SelChange();
		}

		public void FireClick()
		{
			foreach(GridEvents aSink in Sinks()) aSink.Click();
		}

		public void FireDblClick()
		{
			foreach(GridEvents aSink in Sinks()) aSink.DblClick();
		}

		public void FireKeyDown(ref short KeyCode, short Shift)
		{
			foreach(GridEvents aSink in Sinks()) aSink.KeyDown(ref KeyCode, Shift);
		}

		public void FireKeyPress(ref short KeyAscii)
		{
			foreach(GridEvents aSink in Sinks()) aSink.KeyPress(ref KeyAscii);
		}

		public void FireKeyUp(ref short KeyCode, short Shift)
		{
			foreach(GridEvents aSink in Sinks()) aSink.KeyUp(ref KeyCode, Shift);
		}

		public void FireMouseDown(short Button, short Shift, int x, int y)
		{
			foreach(GridEvents aSink in Sinks()) aSink.MouseDown(Button, Shift, x, y);
		}

		public void FireMouseMove(short Button, short Shift, int x, int y)
		{
			foreach(GridEvents aSink in Sinks()) aSink.MouseMove(Button, Shift, x, y);
		}

		public void FireMouseUp(short Button, short Shift, int x, int y)
		{
			foreach(GridEvents aSink in Sinks()) aSink.MouseUp(Button, Shift, x, y);
		}
	}
}
