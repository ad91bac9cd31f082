using System;
using System.Runtime.InteropServices;
using MSGrid;
using Stubs;

// The host's part: create the grid's event provider from GridEvents_Event's attribute, with the
// grid as its one argument, as the runtime does for a control's events.
class Program
{
	static void Main()
	{
		GridControl aGrid = new GridControl();
		ComEventInterfaceAttribute aAttribute = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(GridEvents_Event), typeof(ComEventInterfaceAttribute));
		GridEvents_Event aEvents = (GridEvents_Event)Activator.CreateInstance(aAttribute.EventProvider, aGrid);

		GridEvents_ClickEventHandler aClick = () => Console.WriteLine("Click");
		aEvents.add_Click(aClick);
		aEvents.add_KeyDown((ref short KeyCode, short Shift) => Console.WriteLine("KeyDown KeyCode=" + KeyCode + " Shift=" + Shift));
		aEvents.add_MouseUp((Button, Shift, x, y) => Console.WriteLine("MouseUp Button=" + Button + " Shift=" + Shift + " x=" + x + " y=" + y));

		short aKey = 65;
		aGrid.FireClick();
		aGrid.FireKeyDown(ref aKey, 1);
		aGrid.FireMouseUp(1, 0, 120, 45);

		aEvents.remove_Click(aClick);
		Console.WriteLine("Click handler removed; the grid fires Click again:");
		aGrid.FireClick();
		Console.WriteLine("Sinks still advised: " + aGrid.SinkCount);

		((IDisposable)aEvents).Dispose();
		Console.WriteLine("After Dispose, sinks advised: " + aGrid.SinkCount);
	}
}
