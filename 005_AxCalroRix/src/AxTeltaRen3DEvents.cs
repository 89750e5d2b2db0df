/*
 * Turns callbacks from the COM event interface _IEFIVue3DEvents into .NET events on AxTeltaRen3D.
 * AxTeltaRen3DEventMulticaster implements that interface. Each of its six callbacks packs its
 * arguments into the matching event object and hands that object to a Raise method on the parent
 * control, with the parent as sender. The delegates give the handler signature for each event
 * object.
 */
using System.Windows.Forms;
using System.Runtime.InteropServices;
using CalroRix;

namespace AxCalroRix
{
  /// <summary>
  /// MouseDown and MouseUp carry a button value, while the other four events carry key. All of
  /// these values are stored exactly as received.
  /// </summary>
  public class _IEFIVue3DEvents_MouseDownEvent
  {
    public int button;
    public int x;
    public int y;
    public _IEFIVue3DEvents_MouseDownEvent(int button, int x, int y)
    {
      this.button = button;
      this.x = x;
      this.y = y;
    }
  }
  public class _IEFIVue3DEvents_MouseMoveEvent
  {
    public int key;
    public int x;
    public int y;
    public _IEFIVue3DEvents_MouseMoveEvent(int key, int x, int y)
    {
      this.key = key;
      this.x = x;
      this.y = y;
    }
  }
  public class _IEFIVue3DEvents_MouseSelectionEvent
  {
    public int key;
    public int x;
    public int y;
    /// <summary>
    /// selection is an untyped object taken from the callback, so handlers must cast it themselves.
    /// </summary>
    public object selection;
    public _IEFIVue3DEvents_MouseSelectionEvent(int key, int x, int y, object selection)
    {
      this.key = key;
      this.x = x;
      this.y = y;
      this.selection = selection;
    }
  }
  public class _IEFIVue3DEvents_MouseOnEvent
  {
    public int key;
    public int x;
    public int y;
    public object selection;
    public _IEFIVue3DEvents_MouseOnEvent(int key, int x, int y, object selection)
    {
      this.key = key;
      this.x = x;
      this.y = y;
      this.selection = selection;
    }
  }
  public class _IEFIVue3DEvents_MouseUpEvent
  {
    public int button;
    public int x;
    public int y;
    public _IEFIVue3DEvents_MouseUpEvent(int button, int x, int y)
    {
      this.button = button;
      this.x = x;
      this.y = y;
    }
  }
  /// <summary>
  /// WindowSelection carries no coordinates. It has box, another untyped object, alongside key and
  /// selection.
  /// </summary>
  public class _IEFIVue3DEvents_WindowSelectionEvent
  {
    public int key;
    public object box;
    public object selection;
    public _IEFIVue3DEvents_WindowSelectionEvent(int key, object box, object selection)
    {
      this.key = key;
      this.box = box;
      this.selection = selection;
    }
  }

  public delegate void _IEFIVue3DEvents_MouseDownEventHandler(object sender, _IEFIVue3DEvents_MouseDownEvent e);
  public delegate void _IEFIVue3DEvents_MouseMoveEventHandler(object sender, _IEFIVue3DEvents_MouseMoveEvent e);
  public delegate void _IEFIVue3DEvents_MouseSelectionEventHandler(object sender, _IEFIVue3DEvents_MouseSelectionEvent e);
  public delegate void _IEFIVue3DEvents_MouseOnEventHandler(object sender, _IEFIVue3DEvents_MouseOnEvent e);
  public delegate void _IEFIVue3DEvents_MouseUpEventHandler(object sender, _IEFIVue3DEvents_MouseUpEvent e);
  public delegate void _IEFIVue3DEvents_WindowSelectionEventHandler(object sender, _IEFIVue3DEvents_WindowSelectionEvent e);

  /// <summary>
  /// ClassInterfaceType.None stops the runtime from generating a class interface, so COM reaches
  /// this object only through _IEFIVue3DEvents.
  /// </summary>
  [ClassInterfaceAttribute(ClassInterfaceType.None)]
  public class AxTeltaRen3DEventMulticaster : _IEFIVue3DEvents
  {
    /// <summary>
    /// This control is both the target of every Raise call and the sender passed to handlers. The
    /// constructor does not check it, so a null parent fails at the first callback.
    /// </summary>
    private AxTeltaRen3D parent;
    public AxTeltaRen3DEventMulticaster(AxTeltaRen3D parent)
    {
      this.parent = parent;
    }

    /// <summary>
    /// Each callback builds a new event object per call, so a handler that keeps one is not
    /// affected by later events.
    /// </summary>
    public virtual void MouseDown(int button, int x, int y)
    {
      _IEFIVue3DEvents_MouseDownEvent e = new _IEFIVue3DEvents_MouseDownEvent(button, x, y);
      parent.RaiseOnMouseDownEvent(parent, e);
    }
    public virtual void MouseMove(int key, int x, int y)
    {
      _IEFIVue3DEvents_MouseMoveEvent e = new _IEFIVue3DEvents_MouseMoveEvent(key, x, y);
      parent.RaiseOnMouseMoveEvent(parent, e);
    }
    public virtual void MouseSelection(int key, int x, int y, object selection)
    {
      _IEFIVue3DEvents_MouseSelectionEvent e = new _IEFIVue3DEvents_MouseSelectionEvent(key, x, y, selection);
      // MouseSelection and MouseOn call Raise methods without the Event suffix that the other four
      // use. Those names must match the methods on AxTeltaRen3D.
      parent.RaiseOnMouseSelection(parent, e);
    }
    public virtual void MouseOn(int key, int x, int y, object selection)
    {
      _IEFIVue3DEvents_MouseOnEvent e = new _IEFIVue3DEvents_MouseOnEvent(key, x, y, selection);
      parent.RaiseOnMouseOn(parent, e);
    }
    public virtual void MouseUp(int button, int x, int y)
    {
      _IEFIVue3DEvents_MouseUpEvent e = new _IEFIVue3DEvents_MouseUpEvent(button, x, y);
      parent.RaiseOnMouseUpEvent(parent, e);
    }
    /// <summary>
    /// box and selection are passed on without inspection or conversion.
    /// </summary>
    public virtual void WindowSelection(int key, object box, object selection)
    {
      _IEFIVue3DEvents_WindowSelectionEvent e = new _IEFIVue3DEvents_WindowSelectionEvent(key, box, selection);
      parent.RaiseOnWindowSelectionEvent(parent, e);
    }
  }
}
