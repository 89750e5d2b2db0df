/*
 * Turns callbacks from the COM event interface CalroRix._IEFIVue2DEvents into .NET-style
 * notifications on an AxTeltaRen2D control. Each callback that has parameters gets a class that
 * holds those parameters in public fields, plus a matching delegate that takes a sender and that
 * class. The multicaster is the object that receives the callbacks. Each of its methods copies its
 * parameters into a new argument object and calls the matching Raise method on the parent control,
 * passing the parent as sender. The parent must be given at construction, since every callback
 * uses it.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace AxCalroRix
{
	/// <summary>
	/// Argument holder for MouseDown; the constructor stores the button and both coordinates as
	/// received, in public fields that are not read-only.
	/// </summary>
	public class _IEFIVue2DEvents_MouseDownEvent
	{
		public int button;
		public double x;
		public double y;
		public _IEFIVue2DEvents_MouseDownEvent(int button, double x, double y)
		{
			this.button = button;
			this.x = x;
			this.y = y;
		}
	}

	/// <summary>
	/// Carries the five PlusProche parameters; every one except t is typed object, so handlers must
	/// cast them to whatever runtime type arrives.
	/// </summary>
	public class _IEFIVue2DEvents_PlusProcheEvent
	{
		public double t;
		public object pC;
		public object pP;
		public object v;
		public object a;
		public _IEFIVue2DEvents_PlusProcheEvent(double t, object pC, object pP, object v, object a)
		{
			this.t = t;
			this.pC = pC;
			this.pP = pP;
			this.v = v;
			this.a = a;
		}
	}

	public class _IEFIVue2DEvents_MouseMoveEvent
	{
		public double x;
		public double y;
		public _IEFIVue2DEvents_MouseMoveEvent(double x, double y)
		{
			this.x = x;
			this.y = y;
		}
	}

	public class _IEFIVue2DEvents_MouseUpEvent
	{
		public int button;
		public double x;
		public double y;
		public _IEFIVue2DEvents_MouseUpEvent(int button, double x, double y)
		{
			this.button = button;
			this.x = x;
			this.y = y;
		}
	}

	/// <summary>
	/// MouseSelection delivers only the selection object, with no key or coordinates;
	/// MouseSelection2Event below carries key, x and y as well.
	/// </summary>
	public class _IEFIVue2DEvents_MouseSelectionEvent
	{
		public object selection;
		public _IEFIVue2DEvents_MouseSelectionEvent(object selection)
		{
			this.selection = selection;
		}
	}

	/// <summary>
	/// The field keeps the constructor parameter's name m_On; MouseSelectionDblClickEvent below
	/// holds the same single object in the same way.
	/// </summary>
	public class _IEFIVue2DEvents_MouseOnEvent
	{
		public object m_On;
		public _IEFIVue2DEvents_MouseOnEvent(object m_On)
		{
			this.m_On = m_On;
		}
	}

	public class _IEFIVue2DEvents_MouseSelectionDblClickEvent
	{
		public object m_On;
		public _IEFIVue2DEvents_MouseSelectionDblClickEvent(object m_On)
		{
			this.m_On = m_On;
		}
	}

	public class _IEFIVue2DEvents_MouseSelection2Event
	{
		public int key;
		public double x;
		public double y;
		public object selection;
		public _IEFIVue2DEvents_MouseSelection2Event(int key, double x, double y, object selection)
		{
			this.key = key;
			this.x = x;
			this.y = y;
			this.selection = selection;
		}
	}

	public class _IEFIVue2DEvents_WindowSelectionEvent
	{
		public int key;
		public object rect;
		public object selection;
		public _IEFIVue2DEvents_WindowSelectionEvent(int key, object rect, object selection)
		{
			this.key = key;
			this.rect = rect;
			this.selection = selection;
		}
	}

	public class _IEFIVue2DEvents_MouseOn2Event
	{
		public int key;
		public double x;
		public double y;
		public object selection;
		public _IEFIVue2DEvents_MouseOn2Event(int key, double x, double y, object selection)
		{
			this.key = key;
			this.x = x;
			this.y = y;
			this.selection = selection;
		}
	}

	/// <summary>
	/// The three modifier values arrive as sbyte rather than bool and are kept exactly as received;
	/// KeyUpEvent below has the same layout.
	/// </summary>
	public class _IEFIVue2DEvents_KeyDownEvent
	{
		public int keyValue;
		public sbyte controlDown;
		public sbyte altDown;
		public sbyte shiftDown;
		public _IEFIVue2DEvents_KeyDownEvent(int keyValue, sbyte controlDown, sbyte altDown, sbyte shiftDown)
		{
			this.keyValue = keyValue;
			this.controlDown = controlDown;
			this.altDown = altDown;
			this.shiftDown = shiftDown;
		}
	}

	public class _IEFIVue2DEvents_KeyUpEvent
	{
		public int keyValue;
		public sbyte controlDown;
		public sbyte altDown;
		public sbyte shiftDown;
		public _IEFIVue2DEvents_KeyUpEvent(int keyValue, sbyte controlDown, sbyte altDown, sbyte shiftDown)
		{
			this.keyValue = keyValue;
			this.controlDown = controlDown;
			this.altDown = altDown;
			this.shiftDown = shiftDown;
		}
	}

	/// <summary>
	/// One delegate per argument class; MouseLeave has no argument class of its own and is raised
	/// with a plain EventArgs instead.
	/// </summary>
	public delegate void _IEFIVue2DEvents_MouseDownEventHandler(object sender, _IEFIVue2DEvents_MouseDownEvent e);
	public delegate void _IEFIVue2DEvents_PlusProcheEventHandler(object sender, _IEFIVue2DEvents_PlusProcheEvent e);
	public delegate void _IEFIVue2DEvents_MouseMoveEventHandler(object sender, _IEFIVue2DEvents_MouseMoveEvent e);
	public delegate void _IEFIVue2DEvents_MouseUpEventHandler(object sender, _IEFIVue2DEvents_MouseUpEvent e);
	public delegate void _IEFIVue2DEvents_MouseSelectionEventHandler(object sender, _IEFIVue2DEvents_MouseSelectionEvent e);
	public delegate void _IEFIVue2DEvents_MouseOnEventHandler(object sender, _IEFIVue2DEvents_MouseOnEvent e);
	public delegate void _IEFIVue2DEvents_MouseSelectionDblClickEventHandler(object sender, _IEFIVue2DEvents_MouseSelectionDblClickEvent e);
	public delegate void _IEFIVue2DEvents_MouseSelection2EventHandler(object sender, _IEFIVue2DEvents_MouseSelection2Event e);
	public delegate void _IEFIVue2DEvents_WindowSelectionEventHandler(object sender, _IEFIVue2DEvents_WindowSelectionEvent e);
	public delegate void _IEFIVue2DEvents_MouseOn2EventHandler(object sender, _IEFIVue2DEvents_MouseOn2Event e);
	public delegate void _IEFIVue2DEvents_KeyDownEventHandler(object sender, _IEFIVue2DEvents_KeyDownEvent e);
	public delegate void _IEFIVue2DEvents_KeyUpEventHandler(object sender, _IEFIVue2DEvents_KeyUpEvent e);

	/// <summary>
	/// ClassInterfaceType.None keeps COM from generating a class interface, so COM clients see this
	/// object only through the event interface it implements.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxTeltaRen2DEventMulticaster : CalroRix._IEFIVue2DEvents
	{
		/// <summary>
		/// The control whose Raise methods receive every callback; it is assigned only in the
		/// constructor.
		/// </summary>
		private AxTeltaRen2D parent;
		/// <summary>
		/// The constructor does no null check, so a null parent shows up as a
		/// NullReferenceException on the first callback, not here.
		/// </summary>
		public AxTeltaRen2DEventMulticaster(AxTeltaRen2D parent)
		{
			this.parent = parent;
		}

		/// <summary>
		/// Each method is virtual, so a subclass can intercept a callback before it is forwarded.
		/// For example, MouseDown(1, 10.5, 20.0) builds an event with button 1, x 10.5 and y 20.0,
		/// then passes it to RaiseOnMouseDownEvent with the parent as sender.
		/// </summary>
		public virtual void MouseDown(int button, double x, double y) {
			_IEFIVue2DEvents_MouseDownEvent e = new _IEFIVue2DEvents_MouseDownEvent(button, x, y);
			parent.RaiseOnMouseDownEvent(parent, e);
		}

		/// <summary>
		/// The four object parameters are stored in the event as received, with no conversion or
		/// type check.
		/// </summary>
		public virtual void PlusProche(double t, object pC, object pP, object v, object a) {
			_IEFIVue2DEvents_PlusProcheEvent e = new _IEFIVue2DEvents_PlusProcheEvent(t, pC, pP, v, a);
			parent.RaiseOnPlusProche(parent, e);
		}

		public virtual void MouseMove(double x, double y) {
			_IEFIVue2DEvents_MouseMoveEvent e = new _IEFIVue2DEvents_MouseMoveEvent(x, y);
			parent.RaiseOnMouseMoveEvent(parent, e);
		}

		public virtual void MouseUp(int button, double x, double y) {
			_IEFIVue2DEvents_MouseUpEvent e = new _IEFIVue2DEvents_MouseUpEvent(button, x, y);
			parent.RaiseOnMouseUpEvent(parent, e);
		}

		public virtual void MouseSelection(object selection) {
			_IEFIVue2DEvents_MouseSelectionEvent e = new _IEFIVue2DEvents_MouseSelectionEvent(selection);
			parent.RaiseOnMouseSelection(parent, e);
		}

		public virtual void MouseOn(object m_On) {
			_IEFIVue2DEvents_MouseOnEvent e = new _IEFIVue2DEvents_MouseOnEvent(m_On);
			parent.RaiseOnMouseOn(parent, e);
		}

		public virtual void MouseSelectionDblClick(object m_On) {
			_IEFIVue2DEvents_MouseSelectionDblClickEvent e = new _IEFIVue2DEvents_MouseSelectionDblClickEvent(m_On);
			parent.RaiseOnMouseSelectionDblClick(parent, e);
		}

		/// <summary>
		/// The interface passes no parameters here, so a new empty EventArgs is created on each
		/// call to fill the argument slot.
		/// </summary>
		public virtual void MouseLeave() {
			EventArgs e = new EventArgs();
			parent.RaiseOnMouseLeaveEvent(parent, e);
		}

		public virtual void MouseSelection2(int key, double x, double y, object selection) {
			_IEFIVue2DEvents_MouseSelection2Event e = new _IEFIVue2DEvents_MouseSelection2Event(key, x, y, selection);
			parent.RaiseOnMouseSelection2(parent, e);
		}

		public virtual void WindowSelection(int key, object rect, object selection) {
			_IEFIVue2DEvents_WindowSelectionEvent e = new _IEFIVue2DEvents_WindowSelectionEvent(key, rect, selection);
			parent.RaiseOnWindowSelectionEvent(parent, e);
		}

		/// <summary>
		/// Takes the same parameters as MouseSelection2 but calls RaiseOnMouseOn2, so the two
		/// notifications stay separate even though their data has the same shape.
		/// </summary>
		public virtual void MouseOn2(int key, double x, double y, object selection) {
			_IEFIVue2DEvents_MouseOn2Event e = new _IEFIVue2DEvents_MouseOn2Event(key, x, y, selection);
			parent.RaiseOnMouseOn2(parent, e);
		}

		public virtual void KeyDown(int keyValue, sbyte controlDown, sbyte altDown, sbyte shiftDown) {
			_IEFIVue2DEvents_KeyDownEvent e = new _IEFIVue2DEvents_KeyDownEvent(keyValue, controlDown, altDown, shiftDown);
			parent.RaiseOnKeyDownEvent(parent, e);
		}

		/// <summary>
		/// Mirrors KeyDown but routes the same four values to RaiseOnKeyUpEvent.
		/// </summary>
		public virtual void KeyUp(int keyValue, sbyte controlDown, sbyte altDown, sbyte shiftDown) {
			_IEFIVue2DEvents_KeyUpEvent e = new _IEFIVue2DEvents_KeyUpEvent(keyValue, controlDown, altDown, shiftDown);
			parent.RaiseOnKeyUpEvent(parent, e);
		}
	}
}
