/*
 * Wraps an ActiveX 3D viewer for Windows Forms through AxHost. The constructor hands the CLSID to
 * the base class, AttachInterfaces casts the created control to IEFIVue3D and keeps it in ocx, and
 * CreateSink then connects a multicaster to the _IEFIVue3DEvents connection point. Every property
 * and method tests ocx, throws InvalidActiveXStateException when it is null, and otherwise makes
 * one call with its arguments unchanged, with no validation, conversion or caching. Viewer events
 * go from the multicaster into the Raise* methods and on to handlers in six private delegate
 * fields, which the event accessors replace through a lock-free compare-and-swap loop.
 */
namespace AxCalroRix
{
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Threading;
    using System.Windows.Forms;

    /// <summary>
    /// The CLSID must match the string passed to the base constructor, because AxHost uses that
    /// string to create the ActiveX control.
    /// </summary>
    [ClsidAttribute("{60fafd53-5c0f-431e-a214-4f622423b4e7}")]
    [DesignTimeVisibleAttribute(true)]
    [DefaultEventAttribute("MouseDownEvent")]
    public class AxTeltaRen3D : AxHost
    {

        /// <summary>
        /// Null until AttachInterfaces succeeds. Every wrapper member checks it first.
        /// </summary>
        private CalroRix.IEFIVue3D ocx;

        /// <summary>
        /// Held in a field so the sink object stays alive for as long as the connection point
        /// refers to it.
        /// </summary>
        private AxTeltaRen3DEventMulticaster eventMulticaster;

        /// <summary>
        /// CreateSink sets this field and only DetachSink reads it, to release the connection
        /// point. It stays null if the connection could not be made.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Backing field for MouseDownEvent. It is only ever replaced as a whole, by the
        /// compare-and-swap loops in its accessors. A null value means no subscribers, and
        /// RaiseOnMouseDownEvent tests for that before calling.
        /// </summary>
        private _IEFIVue3DEvents_MouseDownEventHandler onMouseDownEventEvent;

        /// <summary>
        /// Backing field for MouseMoveEvent. Only that event's accessors and RaiseOnMouseMoveEvent
        /// touch it, so no other member changes who receives mouse moves.
        /// </summary>
        private _IEFIVue3DEvents_MouseMoveEventHandler onMouseMoveEventEvent;

        /// <summary>
        /// Like the other handler fields, this one starts null and goes back to null when its last
        /// handler is removed.
        /// </summary>
        private _IEFIVue3DEvents_MouseSelectionEventHandler onMouseSelectionEvent;

        private _IEFIVue3DEvents_MouseOnEventHandler onMouseOnEvent;

        /// <summary>
        /// Backing field for MouseUpEvent. Each of the six events has its own field and its own
        /// Raise* method, so a handler subscribed to one event gets no call for another.
        /// </summary>
        private _IEFIVue3DEvents_MouseUpEventHandler onMouseUpEventEvent;

        /// <summary>
        /// Backs the WindowSelectionEvent event only. The bool WindowSelection property below is
        /// forwarded to the control and never reads or writes this field.
        /// </summary>
        private _IEFIVue3DEvents_WindowSelectionEventHandler onWindowSelectionEventEvent;

        /// <summary>
        /// The base class creates the control from this CLSID. The COM object exists only after the
        /// handle is created, so members must not be called before then.
        /// </summary>
        public AxTeltaRen3D() :
                base("60fafd53-5c0f-431e-a214-4f622423b4e7")
        {
        }

        /// <summary>
        /// Hidden from designer serialization because the value lives in the COM control and cannot
        /// be read before the control exists.
        /// </summary>
        [DispIdAttribute(14)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short MouseMode
        {
            get
            {
                // ocx is the only readiness test. The getter throws rather than returning a
                // default, so an unattached control cannot be mistaken for a real mode of 0.
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MouseMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The short comes straight from the control on every read. Nothing is cached here,
                // so a value the control changes itself is seen on the next read.
                return this.ocx.MouseMode;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MouseMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Any short is forwarded with no range check. Rejecting an invalid mode is left to
                // the control, and a failing COM call comes back as an exception from this setter.
                this.ocx.MouseMode = value;
            }
        }

        /// <summary>
        /// The value is passed through as an untyped object, and the control decides what it
        /// accepts.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(25)]
        public virtual object AmbientLightProperty
        {
            get
            {
                if ((this.ocx == null))
                {
                    // PropertyGet and PropertySet in the exception tell the caller which direction
                    // of access was tried before the control was attached.
                    throw new AxHost.InvalidActiveXStateException("AmbientLightProperty", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The object is returned as the control gives it, with no type check, so a caller
                // must cast it itself.
                return this.ocx.AmbientLightProperty;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AmbientLightProperty", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The reference is handed over as given, and a null value is not blocked here.
                this.ocx.AmbientLightProperty = value;
            }
        }

        /// <summary>
        /// DispIdAttribute records the control's dispatch id for this member. It must stay equal to
        /// the id the control uses for DirectionLight1Property.
        /// </summary>
        [DispIdAttribute(26)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object DirectionLight1Property
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DirectionLight1Property", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Returned unchecked, in the same way as AmbientLightProperty.
                return this.ocx.DirectionLight1Property;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DirectionLight1Property", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DirectionLight1Property = value;
            }
        }

        /// <summary>
        /// The two directional light properties are independent members with their own dispatch
        /// ids, 26 and 27. Setting one does not touch the other in this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(27)]
        public virtual object DirectionLight2Property
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DirectionLight2Property", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // This is read on demand from the control, like DirectionLight1Property. The
                // wrapper holds no copy of either.
                return this.ocx.DirectionLight2Property;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DirectionLight2Property", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DirectionLight2Property = value;
            }
        }

        /// <summary>
        /// DrawLights is an int, unlike DrawCursor and DrawCoordSys, which are bool. It is
        /// forwarded unchanged, so values other than 0 and 1 reach the control as given.
        /// </summary>
        [DispIdAttribute(28)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int DrawLights
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DrawLights", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DrawLights;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DrawLights", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The setter only forwards the value and makes no repaint call of its own.
                this.ocx.DrawLights = value;
            }
        }

        /// <summary>
        /// Read-only. The returned object comes straight from the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(32)]
        public virtual object XFormView
        {
            // No setter is declared, so XFormView cannot be assigned through this wrapper. Each
            // read returns the object the control hands back at that moment.
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("XFormView", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XFormView;
            }
        }

        /// <summary>
        /// The three antialiasing properties are separate bools, each forwarded on its own. Setting
        /// one changes nothing else here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(33)]
        public virtual bool LineAntialiasing
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LineAntialiasing", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Any mapping between the control's boolean type and bool is done by the interop
                // interface, not by this getter.
                return this.ocx.LineAntialiasing;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LineAntialiasing", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LineAntialiasing = value;
            }
        }

        /// <summary>
        /// PointAntialiasing is a plain bool passthrough with dispatch id 34. Nothing here checks
        /// that the control supports it.
        /// </summary>
        [DispIdAttribute(34)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool PointAntialiasing
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PointAntialiasing", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PointAntialiasing;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PointAntialiasing", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PointAntialiasing = value;
            }
        }

        [DispIdAttribute(35)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MultiSampleAntialiasing
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MultiSampleAntialiasing", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MultiSampleAntialiasing;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MultiSampleAntialiasing", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The setter only forwards the bool and reports nothing back. Whether the control
                // can apply the setting is not checked here.
                this.ocx.MultiSampleAntialiasing = value;
            }
        }

        [DispIdAttribute(37)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double PickSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PickSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PickSize;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PickSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // PickSize is a double with no range check here, so zero, negative or NaN values
                // reach the control unchanged.
                this.ocx.PickSize = value;
            }
        }

        [DispIdAttribute(39)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DrawCursor
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DrawCursor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // This is read back from the control each time, so it reflects any change the
                // control has made itself.
                return this.ocx.DrawCursor;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DrawCursor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DrawCursor = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(41)]
        public virtual double ProfondeurDessin
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ProfondeurDessin", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ProfondeurDessin;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ProfondeurDessin", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The name is used as it stands. The value is forwarded as a double with no check
                // on sign or size, so any value, NaN included, reaches the control.
                this.ocx.ProfondeurDessin = value;
            }
        }

        /// <summary>
        /// Read-only and not browsable. The window handle is exposed as a 32-bit int, per the
        /// ComAliasName.
        /// </summary>
        [DispIdAttribute(46)]
        [BrowsableAttribute(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasNameAttribute("System.Int32")]
        public virtual int hWnd
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("hWnd", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // This reads the control's own property over COM, a separate value from this
                // AxHost's Handle, and nothing here compares the two. As an int, it carries a
                // 32-bit value.
                return this.ocx.hWnd;
            }
        }

        /// <summary>
        /// A plain bool forwarded both ways. Nothing in this class reads it when raising selection
        /// events.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(47)]
        public virtual bool SelectSuperpose
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("SelectSuperpose", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SelectSuperpose;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("SelectSuperpose", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SelectSuperpose = value;
            }
        }

        [DispIdAttribute(48)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool WindowSelection
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("WindowSelection", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WindowSelection;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("WindowSelection", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WindowSelection = value;
            }
        }

        [DispIdAttribute(49)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MiddleButtonActive
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MiddleButtonActive", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // MiddleButtonActive, MiddleButtonInverse and MiddleButtonAcceleration are
                // forwarded independently. The wrapper does not tie one to another, so changing
                // one while another has any value is passed on as is.
                return this.ocx.MiddleButtonActive;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MiddleButtonActive", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MiddleButtonActive = value;
            }
        }

        [DispIdAttribute(50)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool GradientBackground
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("GradientBackground", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // setGradientColor is a separate method call. This property and that method share
                // no state in the wrapper.
                return this.ocx.GradientBackground;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("GradientBackground", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.GradientBackground = value;
            }
        }

        /// <summary>
        /// This is forwarded like the other bool properties. The setter makes no other call, so any
        /// redraw is left to the caller or the control.
        /// </summary>
        [DispIdAttribute(52)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DrawCoordSys
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DrawCoordSys", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DrawCoordSys;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DrawCoordSys", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DrawCoordSys = value;
            }
        }

        [DispIdAttribute(53)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool MiddleButtonInverse
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MiddleButtonInverse", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MiddleButtonInverse;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MiddleButtonInverse", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MiddleButtonInverse = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispIdAttribute(54)]
        public virtual double MiddleButtonAcceleration
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MiddleButtonAcceleration", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MiddleButtonAcceleration;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("MiddleButtonAcceleration", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The double is passed without a range check, so a zero or negative value reaches
                // the control.
                this.ocx.MiddleButtonAcceleration = value;
            }
        }

        public event _IEFIVue3DEvents_MouseDownEventHandler MouseDownEvent
        {
            // This loop adds the handler without a lock. CompareExchange installs the combined
            // delegate only if the field still holds the value that was read. Otherwise it retries
            // with the newer value, so concurrent add and remove calls are not lost.
            add
            {
                // handler2 holds the value read once before the loop. After a failed swap,
                // CompareExchange returns the field's current value, which becomes the next
                // snapshot without a second plain read.
                _IEFIVue3DEvents_MouseDownEventHandler handler;
                _IEFIVue3DEvents_MouseDownEventHandler handler2 = this.onMouseDownEventEvent;
                do
                {
                    handler = handler2;
                    // Delegate.Combine builds a new delegate and leaves handler as it was, so a
                    // lost race throws away only handler3. Combining with a null value returns
                    // handler itself, so adding null leaves the list unchanged.
                    _IEFIVue3DEvents_MouseDownEventHandler handler3 = ((_IEFIVue3DEvents_MouseDownEventHandler)(Delegate.Combine(handler, value)));
                    // Example: the field holds A, and this thread reads A and builds A+B while
                    // another thread installs A+C. CompareExchange returns A+C, which differs from
                    // A, so the loop retries and installs A+C+B.
                    handler2 = Interlocked.CompareExchange(ref this.onMouseDownEventEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
            // This mirrors the add loop. Delegate.Remove returns null when the last handler is
            // removed, which makes the Raise* method skip the call.
            remove
            {
                // The remove loop has the same shape as add, with Remove in place of Combine. Both
                // may run on different threads at once without losing either change.
                _IEFIVue3DEvents_MouseDownEventHandler handler;
                _IEFIVue3DEvents_MouseDownEventHandler handler2 = this.onMouseDownEventEvent;
                do
                {
                    handler = handler2;
                    // Delegate.Remove takes out the last matching occurrence, so a handler added
                    // twice needs two removals. Removing one that was never added returns the list
                    // unchanged, and the swap rewrites the same value.
                    _IEFIVue3DEvents_MouseDownEventHandler handler3 = ((_IEFIVue3DEvents_MouseDownEventHandler)(Delegate.Remove(handler, value)));
                    handler2 = Interlocked.CompareExchange(ref this.onMouseDownEventEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
        }

        public event _IEFIVue3DEvents_MouseMoveEventHandler MouseMoveEvent
        {
            // This uses the same lock-free retry loop as MouseDownEvent.
            add
            {
                _IEFIVue3DEvents_MouseMoveEventHandler handler;
                _IEFIVue3DEvents_MouseMoveEventHandler handler2 = this.onMouseMoveEventEvent;
                do
                {
                    handler = handler2;
                    // Combine appends, so handlers are invoked in the order they were added.
                    _IEFIVue3DEvents_MouseMoveEventHandler handler3 = ((_IEFIVue3DEvents_MouseMoveEventHandler)(Delegate.Combine(handler, value)));
                    handler2 = Interlocked.CompareExchange(ref this.onMouseMoveEventEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
            remove
            {
                _IEFIVue3DEvents_MouseMoveEventHandler handler;
                _IEFIVue3DEvents_MouseMoveEventHandler handler2 = this.onMouseMoveEventEvent;
                do
                {
                    handler = handler2;
                    _IEFIVue3DEvents_MouseMoveEventHandler handler3 = ((_IEFIVue3DEvents_MouseMoveEventHandler)(Delegate.Remove(handler, value)));
                    handler2 = Interlocked.CompareExchange(ref this.onMouseMoveEventEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
        }

        public event _IEFIVue3DEvents_MouseSelectionEventHandler MouseSelection
        {
            // This uses the same lock-free retry loop as MouseDownEvent.
            add
            {
                _IEFIVue3DEvents_MouseSelectionEventHandler handler;
                _IEFIVue3DEvents_MouseSelectionEventHandler handler2 = this.onMouseSelectionEvent;
                do
                {
                    handler = handler2;
                    _IEFIVue3DEvents_MouseSelectionEventHandler handler3 = ((_IEFIVue3DEvents_MouseSelectionEventHandler)(Delegate.Combine(handler, value)));
                    handler2 = Interlocked.CompareExchange(ref this.onMouseSelectionEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
            remove
            {
                _IEFIVue3DEvents_MouseSelectionEventHandler handler;
                _IEFIVue3DEvents_MouseSelectionEventHandler handler2 = this.onMouseSelectionEvent;
                do
                {
                    handler = handler2;
                    // Removing a handler while an event is being raised does not affect that
                    // raise, because a delegate's invocation list never changes once built.
                    _IEFIVue3DEvents_MouseSelectionEventHandler handler3 = ((_IEFIVue3DEvents_MouseSelectionEventHandler)(Delegate.Remove(handler, value)));
                    handler2 = Interlocked.CompareExchange(ref this.onMouseSelectionEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
        }

        public event _IEFIVue3DEvents_MouseOnEventHandler MouseOn
        {
            // This uses the same lock-free retry loop as MouseDownEvent.
            add
            {
                _IEFIVue3DEvents_MouseOnEventHandler handler;
                _IEFIVue3DEvents_MouseOnEventHandler handler2 = this.onMouseOnEvent;
                do
                {
                    handler = handler2;
                    _IEFIVue3DEvents_MouseOnEventHandler handler3 = ((_IEFIVue3DEvents_MouseOnEventHandler)(Delegate.Combine(handler, value)));
                    handler2 = Interlocked.CompareExchange(ref this.onMouseOnEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
            remove
            {
                _IEFIVue3DEvents_MouseOnEventHandler handler;
                _IEFIVue3DEvents_MouseOnEventHandler handler2 = this.onMouseOnEvent;
                do
                {
                    handler = handler2;
                    // Removing the only handler stores null here, which RaiseOnMouseOn treats as
                    // no subscribers.
                    _IEFIVue3DEvents_MouseOnEventHandler handler3 = ((_IEFIVue3DEvents_MouseOnEventHandler)(Delegate.Remove(handler, value)));
                    handler2 = Interlocked.CompareExchange(ref this.onMouseOnEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
        }

        public event _IEFIVue3DEvents_MouseUpEventHandler MouseUpEvent
        {
            // This uses the same lock-free retry loop as MouseDownEvent.
            add
            {
                _IEFIVue3DEvents_MouseUpEventHandler handler;
                _IEFIVue3DEvents_MouseUpEventHandler handler2 = this.onMouseUpEventEvent;
                do
                {
                    handler = handler2;
                    _IEFIVue3DEvents_MouseUpEventHandler handler3 = ((_IEFIVue3DEvents_MouseUpEventHandler)(Delegate.Combine(handler, value)));
                    handler2 = Interlocked.CompareExchange(ref this.onMouseUpEventEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
            remove
            {
                _IEFIVue3DEvents_MouseUpEventHandler handler;
                _IEFIVue3DEvents_MouseUpEventHandler handler2 = this.onMouseUpEventEvent;
                do
                {
                    handler = handler2;
                    _IEFIVue3DEvents_MouseUpEventHandler handler3 = ((_IEFIVue3DEvents_MouseUpEventHandler)(Delegate.Remove(handler, value)));
                    handler2 = Interlocked.CompareExchange(ref this.onMouseUpEventEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
        }

        public event _IEFIVue3DEvents_WindowSelectionEventHandler WindowSelectionEvent
        {
            // This uses the same lock-free retry loop as MouseDownEvent.
            add
            {
                _IEFIVue3DEvents_WindowSelectionEventHandler handler;
                _IEFIVue3DEvents_WindowSelectionEventHandler handler2 = this.onWindowSelectionEventEvent;
                do
                {
                    handler = handler2;
                    _IEFIVue3DEvents_WindowSelectionEventHandler handler3 = ((_IEFIVue3DEvents_WindowSelectionEventHandler)(Delegate.Combine(handler, value)));
                    // The loop ends only when the swap succeeds. With no contention, that happens
                    // on the first pass.
                    handler2 = Interlocked.CompareExchange(ref this.onWindowSelectionEventEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
            remove
            {
                _IEFIVue3DEvents_WindowSelectionEventHandler handler;
                _IEFIVue3DEvents_WindowSelectionEventHandler handler2 = this.onWindowSelectionEventEvent;
                do
                {
                    handler = handler2;
                    _IEFIVue3DEvents_WindowSelectionEventHandler handler3 = ((_IEFIVue3DEvents_WindowSelectionEventHandler)(Delegate.Remove(handler, value)));
                    // When the last WindowSelectionEvent handler leaves, the field goes back to
                    // null and RaiseOnWindowSelectionEvent stops calling out.
                    handler2 = Interlocked.CompareExchange(ref this.onWindowSelectionEventEvent, handler3, handler);
                }
                while ((handler2 != handler));
            }
        }

        /// <summary>
        /// Like every method here, this throws InvalidActiveXStateException instead of calling the
        /// control when ocx is null.
        /// </summary>
        public virtual void VueXYp(double surplus)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("VueXYp", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // surplus is forwarded unchanged. The control decides which values it accepts, as it
            // does for the other Vue* calls.
            this.ocx.VueXYp(surplus);
        }

        public virtual void VueXYm(double surplus)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("VueXYm", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.VueXYm(surplus);
        }

        public virtual void VueXZp(double surplus)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("VueXZp", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Each Vue* call forwards a single call and keeps no state here. Calling two in a row
            // sends both to the control in that order.
            this.ocx.VueXZp(surplus);
        }

        public virtual void VueXZm(double surplus)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("VueXZm", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.VueXZm(surplus);
        }

        public virtual void VueYZp(double surplus)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("VueYZp", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.VueYZp(surplus);
        }

        public virtual void VueYZm(double surplus)
        {
            // MethodInvoke marks the exception as a failed method call, as opposed to the
            // PropertyGet and PropertySet kinds used by the properties.
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("VueYZm", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.VueYZm(surplus);
        }

        public virtual void TranslateH(double h)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("TranslateH", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // TranslateH, TranslateV and TranslateP each forward one double. Calls are not batched
            // here, so every call reaches the control.
            this.ocx.TranslateH(h);
        }

        public virtual void TranslateV(double v)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("TranslateV", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.TranslateV(v);
        }

        public virtual void TranslateP(double p)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("TranslateP", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.TranslateP(p);
        }

        public virtual void Zoom(double coeff)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Zoom", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // A coeff of zero, a negative value or NaN is not rejected here, and the control
            // receives it as given.
            this.ocx.Zoom(coeff);
        }

        public virtual void RotateA(double angle)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("RotateA", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The angle is forwarded without conversion. The wrapper assumes no unit, so callers
            // must use whatever the control expects.
            this.ocx.RotateA(angle);
        }

        public virtual void RotateH(double angle)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("RotateH", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // RotateA, RotateH and RotateV each pass one angle. Applying several means making
            // separate calls, which reach the control in the order made.
            this.ocx.RotateH(angle);
        }

        public virtual void RotateV(double angle)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("RotateV", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.RotateV(angle);
        }

        public virtual void initView(double surplus)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("initView", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // surplus is forwarded unchanged, as for the Vue* and ZoomTotal calls. What state the
            // view ends up in is decided by the control.
            this.ocx.initView(surplus);
        }

        /// <summary>
        /// The item and drawing mode are passed unchanged, and the control interprets them.
        /// </summary>
        public virtual void Add(object newTrace, int drawing_mode)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Add", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // drawing_mode has no enumeration in this wrapper, so any int is passed on.
            this.ocx.Add(newTrace, drawing_mode);
        }

        public virtual void Remove(object item)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Remove", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The wrapper keeps no list of added items, so it cannot check that item was added.
            // That check is up to the control.
            this.ocx.Remove(item);
        }

        public virtual void Repaint()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Repaint", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Repaint and UpdateParams return nothing, so a caller learns of a failure only
            // through an exception from the COM call.
            this.ocx.Repaint();
        }

        public virtual void UpdateParams()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("UpdateParams", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.UpdateParams();
        }

        public virtual void LastView()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("LastView", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // No earlier view is stored in this wrapper. Any history that LastView relies on is
            // kept by the control.
            this.ocx.LastView();
        }

        public virtual void RemoveAll()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("RemoveAll", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // RemoveAll and RemoveAllSelection are separate control calls. No state is kept here,
            // so neither changes anything in this wrapper.
            this.ocx.RemoveAll();
        }

        public virtual void ZoomTotal(double surplus)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ZoomTotal", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ZoomTotal(surplus);
        }

        public virtual int Count()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Count", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The count lives in the control. Nothing here tracks Add or Remove, so this call is
            // the only way to read it.
            return this.ocx.Count();
        }

        public virtual void EditAmbiantLight()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("EditAmbiantLight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The name is spelled Ambiant here but Ambient in AmbientLightProperty. Both must stay
            // as they are, because each matches the member it calls on IEFIVue3D.
            this.ocx.EditAmbiantLight();
        }

        public virtual double getWindowScale()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("getWindowScale", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The value is fetched from the control on every call and not cached.
            return this.ocx.getWindowScale();
        }

        public virtual void VueTournage(double surplus)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("VueTournage", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Uses the same single-double forwarding as the other Vue* calls.
            this.ocx.VueTournage(surplus);
        }

        /// <summary>
        /// The colour components are passed unchanged as floats, and the control defines their
        /// range.
        /// </summary>
        public virtual void setBackground(float r, float g, float b)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("setBackground", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // r, g and b are forwarded without clamping or validation.
            this.ocx.setBackground(r, g, b);
        }

        public virtual void AddSelection(object objSelection)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AddSelection", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // AddSelection, RemoveSelection and RemoveAllSelection only forward, so any selection
            // list is held by the control.
            this.ocx.AddSelection(objSelection);
        }

        /// <summary>
        /// Returns whatever the control produces for the pixel and plane. The object type is
        /// defined by the control.
        /// </summary>
        public virtual object getPixelPlanIntersection(int x, int y, object plan)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("getPixelPlanIntersection", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // x and y are ints here, while setCursorPos takes doubles. The coordinates are
            // forwarded without scaling.
            return this.ocx.getPixelPlanIntersection(x, y, plan);
        }

        public virtual void setCursorPos(double x, double y, double z)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("setCursorPos", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The three doubles are passed unchanged. This call does not set the separate
            // DrawCursor property.
            this.ocx.setCursorPos(x, y, z);
        }

        public virtual void setViewBox(object box)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("setViewBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The box object is not checked or copied here, and the control receives the reference
            // as given.
            this.ocx.setViewBox(box);
        }

        /// <summary>
        /// Returns whatever the control reports under the pixel. The object type is defined by the
        /// control.
        /// </summary>
        public virtual object getSelectionUnderMouse(int x, int y)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("getSelectionUnderMouse", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // As with getPixelPlanIntersection, the result is returned uncast, so a caller must
            // test its type before use.
            return this.ocx.getSelectionUnderMouse(x, y);
        }

        public virtual void RemoveAllSelection()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("RemoveAllSelection", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.RemoveAllSelection();
        }

        public virtual void RemoveSelection(object item)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("RemoveSelection", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // item is forwarded as given. Removing something that is not selected is left to the
            // control to handle.
            this.ocx.RemoveSelection(item);
        }

        public virtual void setGradientColor(float r, float g, float b)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("setGradientColor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Takes the same three float components as setBackground and forwards them without
            // clamping.
            this.ocx.setGradientColor(r, g, b);
        }

        public virtual void ViewCubeFacet(int facet, double surplus)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ViewCubeFacet", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // facet is an int that this wrapper does not range-check, so out-of-range values go to
            // the control.
            this.ocx.ViewCubeFacet(facet, surplus);
        }

        /// <summary>
        /// AxHost calls this after AttachInterfaces, so ocx is already set. It connects the
        /// control's event interface so that its events reach the Raise* methods below.
        /// </summary>
        protected override void CreateSink()
        {
            // The empty catch neither logs nor rethrows. Properties and methods still work after a
            // failure here, because they use ocx and not the sink.
            try
            {
                // The multicaster keeps a reference to this host and forwards each COM event to
                // the matching Raise* method.
                this.eventMulticaster = new AxTeltaRen3DEventMulticaster(this);
                // The cookie is kept so DetachSink can disconnect the same connection point. If
                // this throws, cookie stays null and no viewer events are delivered.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(CalroRix._IEFIVue3DEvents));
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// AxHost calls this when the control is torn down, to release the connection made in
        /// CreateSink.
        /// </summary>
        protected override void DetachSink()
        {
            // Exceptions from Disconnect are discarded as well, so teardown carries on even when
            // the connection is already gone.
            try
            {
                // If CreateSink failed, cookie is null. The resulting exception is caught below.
                this.cookie.Disconnect();
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once the control exists. Until it succeeds, ocx stays null and every
        /// member below throws InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // If the control does not support IEFIVue3D, the exception is caught, so ocx
                // remains null rather than failing control creation.
                this.ocx = ((CalroRix.IEFIVue3D)(this.GetOcx()));
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Called by the multicaster when the viewer fires the event. With no subscribers, nothing
        /// happens.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _IEFIVue3DEvents_MouseDownEvent e)
        {
            // Handlers run synchronously, in the order they were added, on the thread that
            // delivered the COM event. An exception from a handler is not caught here and
            // propagates back into the multicaster.
            if ((this.onMouseDownEventEvent != null))
            {
                this.onMouseDownEventEvent(sender, e);
            }
        }

        /// <summary>
        /// Called by the multicaster. With no subscribers, nothing happens.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, _IEFIVue3DEvents_MouseMoveEvent e)
        {
            if ((this.onMouseMoveEventEvent != null))
            {
                // sender and e are forwarded as received, and the multicaster decides what they
                // are.
                this.onMouseMoveEventEvent(sender, e);
            }
        }

        /// <summary>
        /// Called by the multicaster. With no subscribers, nothing happens.
        /// </summary>
        internal void RaiseOnMouseSelection(object sender, _IEFIVue3DEvents_MouseSelectionEvent e)
        {
            if ((this.onMouseSelectionEvent != null))
            {
                // The same e object goes to every handler in turn, so a change one handler makes
                // to it is visible to the handlers after it.
                this.onMouseSelectionEvent(sender, e);
            }
        }

        /// <summary>
        /// Called by the multicaster. With no subscribers, nothing happens.
        /// </summary>
        internal void RaiseOnMouseOn(object sender, _IEFIVue3DEvents_MouseOnEvent e)
        {
            if ((this.onMouseOnEvent != null))
            {
                // Handler exceptions are not caught here either, so a failing handler stops the
                // handlers after it from running.
                this.onMouseOnEvent(sender, e);
            }
        }

        /// <summary>
        /// Called by the multicaster. With no subscribers, nothing happens.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _IEFIVue3DEvents_MouseUpEvent e)
        {
            if ((this.onMouseUpEventEvent != null))
            {
                // If a handler unsubscribes itself while running, the remaining handlers of this
                // raise still run, because the list being invoked does not change.
                this.onMouseUpEventEvent(sender, e);
            }
        }

        /// <summary>
        /// Called by the multicaster. With no subscribers, nothing happens.
        /// </summary>
        internal void RaiseOnWindowSelectionEvent(object sender, _IEFIVue3DEvents_WindowSelectionEvent e)
        {
            if ((this.onWindowSelectionEventEvent != null))
            {
                // Raising with an empty list does nothing, so events from the viewer are dropped
                // silently until a handler subscribes.
                this.onWindowSelectionEventEvent(sender, e);
            }
        }
    }
}
