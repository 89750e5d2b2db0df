/*
 * Hosts an ActiveX 2D viewer in Windows Forms through AxHost. The base constructor creates the COM
 * object from the CLSID, AttachInterfaces casts it to IEFIVue2D, and CreateSink then connects an
 * AxTeltaRen2DEventMulticaster to the control's _IEFIVue2DEvents connection point. Each viewer
 * event comes back through the multicaster into a Raise* method, which passes it to the matching
 * public event with the host as sender. All three AxHost overrides swallow exceptions, so a failed
 * cast or connection leaves ocx or cookie null. Unlike the 3D host, this class exposes no
 * properties or methods that call the control.
 */
namespace AxCalroRix
{
    using System;
    using System.ComponentModel;
    using System.Windows.Forms;

    /// <summary>
    /// Host for the 2D viewer control, written as AxTeltaRen3D is. Its CLSID is its own: the 2D
    /// viewer's is not in the sources.
    /// </summary>
    [ClsidAttribute("{36c5c5f1-cc09-4c25-af09-5b8d68eed46d}")]
    [DesignTimeVisibleAttribute(true)]
    [DefaultEventAttribute("MouseDownEvent")]
    public class AxTeltaRen2D : AxHost
    {

        /// <summary>
        /// Null until AttachInterfaces succeeds.
        /// </summary>
        private CalroRix.IEFIVue2D ocx;

        /// <summary>
        /// Held in a field so the sink object stays alive for as long as the connection point
        /// refers to it.
        /// </summary>
        private AxTeltaRen2DEventMulticaster eventMulticaster;

        /// <summary>
        /// Kept so DetachSink can release the same connection point. It stays null when CreateSink
        /// fails, and it is not cleared after Disconnect.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        public AxTeltaRen2D() :
                base("36c5c5f1-cc09-4c25-af09-5b8d68eed46d")
        {
        }

        /// <summary>
        /// Each is a field-like event, so the language supplies add and remove, and a null field
        /// means no subscribers. Names that end in Event match the Raise* methods, not the COM
        /// method names.
        /// </summary>
        public event _IEFIVue2DEvents_MouseDownEventHandler MouseDownEvent;

        public event _IEFIVue2DEvents_PlusProcheEventHandler PlusProche;

        public event _IEFIVue2DEvents_MouseMoveEventHandler MouseMoveEvent;

        public event _IEFIVue2DEvents_MouseUpEventHandler MouseUpEvent;

        public event _IEFIVue2DEvents_MouseSelectionEventHandler MouseSelection;

        public event _IEFIVue2DEvents_MouseOnEventHandler MouseOn;

        public event _IEFIVue2DEvents_MouseSelectionDblClickEventHandler MouseSelectionDblClick;

        public event EventHandler MouseLeaveEvent;

        public event _IEFIVue2DEvents_MouseSelection2EventHandler MouseSelection2;

        public event _IEFIVue2DEvents_WindowSelectionEventHandler WindowSelectionEvent;

        public event _IEFIVue2DEvents_MouseOn2EventHandler MouseOn2;

        public event _IEFIVue2DEvents_KeyDownEventHandler KeyDownEvent;

        public event _IEFIVue2DEvents_KeyUpEventHandler KeyUpEvent;

        /// <summary>
        /// Connects the control's event interface so that its events reach the Raise* methods below.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxTeltaRen2DEventMulticaster(this);
                // The multicaster is created first and stored so that it stays reachable while the
                // connection holds it. If the connection throws, the empty catch leaves cookie
                // null and no viewer events arrive.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(CalroRix._IEFIVue2DEvents));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                // Disconnect on a null cookie throws, and the empty catch discards that as well,
                // so teardown carries on.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                // A control without IEFIVue2D makes the cast throw. The catch leaves ocx null, and
                // CreateSink then has no source to connect.
                this.ocx = ((CalroRix.IEFIVue2D)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Called by the multicaster when the viewer fires the event. With no subscribers, nothing
        /// happens.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _IEFIVue2DEvents_MouseDownEvent e)
        {
            // ?. reads the delegate field once, so a handler removed between the test and the call
            // cannot cause a NullReferenceException. Handlers run in subscription order on the
            // thread that delivered the COM event.
            this.MouseDownEvent?.Invoke(sender, e);
        }

        internal void RaiseOnPlusProche(object sender, _IEFIVue2DEvents_PlusProcheEvent e)
        {
            this.PlusProche?.Invoke(sender, e);
        }

        internal void RaiseOnMouseMoveEvent(object sender, _IEFIVue2DEvents_MouseMoveEvent e)
        {
            this.MouseMoveEvent?.Invoke(sender, e);
        }

        internal void RaiseOnMouseUpEvent(object sender, _IEFIVue2DEvents_MouseUpEvent e)
        {
            this.MouseUpEvent?.Invoke(sender, e);
        }

        internal void RaiseOnMouseSelection(object sender, _IEFIVue2DEvents_MouseSelectionEvent e)
        {
            this.MouseSelection?.Invoke(sender, e);
        }

        internal void RaiseOnMouseOn(object sender, _IEFIVue2DEvents_MouseOnEvent e)
        {
            this.MouseOn?.Invoke(sender, e);
        }

        internal void RaiseOnMouseSelectionDblClick(object sender, _IEFIVue2DEvents_MouseSelectionDblClickEvent e)
        {
            this.MouseSelectionDblClick?.Invoke(sender, e);
        }

        internal void RaiseOnMouseLeaveEvent(object sender, EventArgs e)
        {
            this.MouseLeaveEvent?.Invoke(sender, e);
        }

        internal void RaiseOnMouseSelection2(object sender, _IEFIVue2DEvents_MouseSelection2Event e)
        {
            this.MouseSelection2?.Invoke(sender, e);
        }

        internal void RaiseOnWindowSelectionEvent(object sender, _IEFIVue2DEvents_WindowSelectionEvent e)
        {
            this.WindowSelectionEvent?.Invoke(sender, e);
        }

        internal void RaiseOnMouseOn2(object sender, _IEFIVue2DEvents_MouseOn2Event e)
        {
            this.MouseOn2?.Invoke(sender, e);
        }

        internal void RaiseOnKeyDownEvent(object sender, _IEFIVue2DEvents_KeyDownEvent e)
        {
            this.KeyDownEvent?.Invoke(sender, e);
        }

        internal void RaiseOnKeyUpEvent(object sender, _IEFIVue2DEvents_KeyUpEvent e)
        {
            this.KeyUpEvent?.Invoke(sender, e);
        }
    }
}
