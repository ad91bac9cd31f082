/*
 * Declares the grid's event contract in three forms. GridEvents is the interface every advised
 * sink implements and the grid calls. There is one delegate per event, with the same parameters.
 * GridEvents_Event's add_ and remove_ methods let .NET code attach those delegates. A host reads
 * the ComEventInterface attribute, creates the provider type it names with the grid, and calls
 * add_ methods; the grid then calls GridEvents methods on advised sinks, which forward to the
 * delegates.
 */
using System;
using System.Runtime.InteropServices;
namespace MSGrid
{
	/// <summary>
	/// The grid's outgoing event interface: the grid calls these methods on every sink advised on
	/// its connection point for this IID.
	/// </summary>
	[Guid("F4392541-0CFE-101B-B22E-00AA0037B2FC")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface GridEvents
	{
		void RowColChange();
		void SelChange();
		void Click();
		void DblClick();
		/// <summary>
		/// KeyCode is passed by reference, so a handler's change returns to whoever fired the
		/// event; the tests set it to 0 and see the caller's 40 become 0.
		/// </summary>
		void KeyDown(ref short KeyCode, short Shift);
		void KeyPress(ref short KeyAscii);
		void KeyUp(ref short KeyCode, short Shift);
		/// <summary>
		/// The three mouse events share one shape: two short values for Button and Shift, then int
		/// x and y, all passed to sinks unchanged.
		/// </summary>
		void MouseDown(short Button, short Shift, int x, int y);
		void MouseMove(short Button, short Shift, int x, int y);
		void MouseUp(short Button, short Shift, int x, int y);
	}

	/// <summary>
	/// Each delegate mirrors one GridEvents method, ref parameters included, so a sink can hand its
	/// arguments straight to the handler.
	/// </summary>
	public delegate void GridEvents_RowColChangeEventHandler();
	public delegate void GridEvents_SelChangeEventHandler();
	public delegate void GridEvents_ClickEventHandler();
	public delegate void GridEvents_DblClickEventHandler();
	public delegate void GridEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
	public delegate void GridEvents_KeyPressEventHandler(ref short KeyAscii);
	public delegate void GridEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
	public delegate void GridEvents_MouseDownEventHandler(short Button, short Shift, int x, int y);
	public delegate void GridEvents_MouseMoveEventHandler(short Button, short Shift, int x, int y);
	public delegate void GridEvents_MouseUpEventHandler(short Button, short Shift, int x, int y);

	/// <summary>
	/// The .NET face of the grid's events, as add_ and remove_ methods. The attribute names the
	/// provider that a host creates with the grid as its one argument.
	/// </summary>
	[ComEventInterface(typeof(GridEvents), typeof(GridEvents_EventProvider))]
	public interface GridEvents_Event
	{
		/// <summary>
		/// The tests expect each add_ to advise a sink, even when the same handler is added twice,
		/// and a remove_ of a handler never added to do nothing.
		/// </summary>
		void add_RowColChange(GridEvents_RowColChangeEventHandler handler);
		void remove_RowColChange(GridEvents_RowColChangeEventHandler handler);
		void add_SelChange(GridEvents_SelChangeEventHandler handler);
		void remove_SelChange(GridEvents_SelChangeEventHandler handler);
		void add_Click(GridEvents_ClickEventHandler handler);
		void remove_Click(GridEvents_ClickEventHandler handler);
		void add_DblClick(GridEvents_DblClickEventHandler handler);
		void remove_DblClick(GridEvents_DblClickEventHandler handler);
		void add_KeyDown(GridEvents_KeyDownEventHandler handler);
		void remove_KeyDown(GridEvents_KeyDownEventHandler handler);
		void add_KeyPress(GridEvents_KeyPressEventHandler handler);
		void remove_KeyPress(GridEvents_KeyPressEventHandler handler);
		void add_KeyUp(GridEvents_KeyUpEventHandler handler);
		void remove_KeyUp(GridEvents_KeyUpEventHandler handler);
		void add_MouseDown(GridEvents_MouseDownEventHandler handler);
		void remove_MouseDown(GridEvents_MouseDownEventHandler handler);
		void add_MouseMove(GridEvents_MouseMoveEventHandler handler);
		void remove_MouseMove(GridEvents_MouseMoveEventHandler handler);
		void add_MouseUp(GridEvents_MouseUpEventHandler handler);
		void remove_MouseUp(GridEvents_MouseUpEventHandler handler);
	}
}
