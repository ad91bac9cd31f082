/*
 * Checks the event path end to end. Each test makes the provider the way a host does and
 * subscribes handlers that log to m_Received. It then fires events through GridControl and asserts
 * on the log and on how many sinks the grid still holds. The grid calls sinks synchronously, so
 * the log order is the firing order.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using MSGrid;
using Stubs;
using Xunit;

public class GridEventsTests
{
	/// <summary>
	/// xUnit makes a new instance per test, so each test starts with an empty grid and log.
	/// </summary>
	private readonly GridControl m_Grid = new GridControl();
	private readonly List<string> m_Received = new List<string>();

	// As the host does: the provider named by GridEvents_Event's attribute, made with the grid.
	private GridEvents_Event CreateProvider()
	{
		ComEventInterfaceAttribute aAttribute = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(GridEvents_Event), typeof(ComEventInterfaceAttribute));
		// The provider type is internal, so it is taken from the attribute; the grid is its one
		// constructor argument.
		return (GridEvents_Event)Activator.CreateInstance(aAttribute.EventProvider, m_Grid);
	}

	[Fact]
	public void EachEventReachesItsHandlerWithItsArguments()
	{
		GridEvents_Event aEvents = CreateProvider();
		aEvents.add_RowColChange(() => m_Received.Add("RowColChange"));
		aEvents.add_SelChange(() => m_Received.Add("SelChange"));
		aEvents.add_Click(() => m_Received.Add("Click"));
		aEvents.add_DblClick(() => m_Received.Add("DblClick"));
		// Clearing KeyCode here checks that a ref change returns to the variable passed to
		// FireKeyDown.
		aEvents.add_KeyDown((ref short KeyCode, short Shift) => { m_Received.Add("KeyDown " + KeyCode + " " + Shift); KeyCode = 0; });
		aEvents.add_KeyPress((ref short KeyAscii) => m_Received.Add("KeyPress " + KeyAscii));
		aEvents.add_KeyUp((ref short KeyCode, short Shift) => m_Received.Add("KeyUp " + KeyCode + " " + Shift));
		aEvents.add_MouseDown((Button, Shift, x, y) => m_Received.Add("MouseDown " + Button + " " + Shift + " " + x + " " + y));
		aEvents.add_MouseMove((Button, Shift, x, y) => m_Received.Add("MouseMove " + Button + " " + Shift + " " + x + " " + y));
		aEvents.add_MouseUp((Button, Shift, x, y) => m_Received.Add("MouseUp " + Button + " " + Shift + " " + x + " " + y));

		// Distinct values per event show which arguments reached which handler.
		short aKeyDown = 40, aKeyAscii = 97, aKeyUp = 38;
		m_Grid.FireRowColChange();
		m_Grid.FireSelChange();
		m_Grid.FireClick();
		m_Grid.FireDblClick();
		m_Grid.FireKeyDown(ref aKeyDown, 2);
		m_Grid.FireKeyPress(ref aKeyAscii);
		m_Grid.FireKeyUp(ref aKeyUp, 1);
		m_Grid.FireMouseDown(1, 0, 10, 20);
		m_Grid.FireMouseMove(0, 4, 11, 21);
		m_Grid.FireMouseUp(2, 1, 12, 22);

		Assert.Equal(new[] { "RowColChange", "SelChange", "Click", "DblClick", "KeyDown 40 2", "KeyPress 97", "KeyUp 38 1",
			"MouseDown 1 0 10 20", "MouseMove 0 4 11 21", "MouseUp 2 1 12 22" }, m_Received);
		// The key code goes back to the grid by reference.
		Assert.Equal(0, aKeyDown);
	}

	[Fact]
	public void RemovedHandlerStopsReceivingWhileOthersStillDo()
	{
		GridEvents_Event aEvents = CreateProvider();
		// Kept in a variable because removal matches this delegate instance, and a new lambda
		// would not.
		GridEvents_ClickEventHandler aFirst = () => m_Received.Add("first");
		aEvents.add_Click(aFirst);
		aEvents.add_Click(() => m_Received.Add("second"));
		aEvents.add_DblClick(() => m_Received.Add("double"));

		aEvents.remove_Click(aFirst);
		m_Grid.FireClick();
		m_Grid.FireDblClick();

		Assert.Equal(new[] { "second", "double" }, m_Received);
		// Three handlers advised three sinks; removing aFirst unadvised one.
		Assert.Equal(2, m_Grid.SinkCount);
	}

	[Fact]
	public void SameHandlerAddedTwiceRunsTwiceUntilRemovedTwice()
	{
		GridEvents_Event aEvents = CreateProvider();
		GridEvents_SelChangeEventHandler aHandler = () => m_Received.Add("SelChange");
		// A handler for another event that never logs, so it adds a sink without touching the
		// counts.
		aEvents.add_RowColChange(() => { });
		aEvents.add_SelChange(aHandler);
		aEvents.add_SelChange(aHandler);
		m_Grid.FireSelChange();
		Assert.Equal(2, m_Received.Count);

		// One removal drops one of the two copies, so the next SelChange logs once more: 2 + 1 =
		// 3.
		aEvents.remove_SelChange(aHandler);
		m_Grid.FireSelChange();
		Assert.Equal(3, m_Received.Count);
	}

	[Fact]
	public void RemovingAHandlerNeverAddedDoesNothing()
	{
		GridEvents_Event aEvents = CreateProvider();
		// Removing from a provider with nothing added does not throw.
		aEvents.remove_Click(() => { });
		aEvents.add_Click(() => m_Received.Add("Click"));
		// This lambda is a different delegate from the one added, so nothing matches and the Click
		// sink stays.
		aEvents.remove_Click(() => { });
		aEvents.remove_MouseUp((Button, Shift, x, y) => { });

		m_Grid.FireClick();
		Assert.Equal(new[] { "Click" }, m_Received);
		Assert.Equal(1, m_Grid.SinkCount);
	}

	[Fact]
	public void RemovingTheLastHandlerUnadvisesItAndReleasesTheConnectionPoint()
	{
		GridEvents_Event aEvents = CreateProvider();
		GridEvents_KeyPressEventHandler aHandler = (ref short KeyAscii) => m_Received.Add("KeyPress");
		aEvents.add_KeyPress(aHandler);

		// The grid here is no COM object, so the release throws after the sink is unadvised.
		Assert.ThrowsAny<ArgumentException>(() => aEvents.remove_KeyPress(aHandler));
		// Firing after the exception reaches no handler, and the count is 0.
		short aKey = 13;
		m_Grid.FireKeyPress(ref aKey);
		Assert.Empty(m_Received);
		Assert.Equal(0, m_Grid.SinkCount);
	}

	[Fact]
	public void DisposeUnadvisesEverySinkStillAdvised()
	{
		GridEvents_Event aEvents = CreateProvider();
		aEvents.add_Click(() => m_Received.Add("Click"));
		aEvents.add_Click(() => m_Received.Add("Click"));
		aEvents.add_MouseMove((Button, Shift, x, y) => m_Received.Add("MouseMove"));

		((IDisposable)aEvents).Dispose();
		m_Grid.FireClick();
		m_Grid.FireMouseMove(0, 0, 1, 1);

		// Finalize unadvised all three cookies; the repeated Dispose below finds the connection
		// point null and returns.
		Assert.Empty(m_Received);
		Assert.Equal(0, m_Grid.SinkCount);
		((IDisposable)aEvents).Dispose();
	}
}
