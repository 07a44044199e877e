// The generated half of the AxVecad wrapper: the ocx field the wrappers call, the constructor with the
// control's class id, the sink hookup (AttachInterfaces / CreateSink / DetachSink), the handler fields of
// the events declared in AxVECAD_OCXLib.cs, the events the forms handle that the other pieces lack, the
// event-argument classes and the delegates still missing. The class id is the one the control stand-in
// in stubs/VeCAD carries.
namespace AxVECAD_OCXLib
{
    [global::System.ComponentModel.DesignTimeVisible(true)]
    public partial class AxVecad
    {
        /// <summary>
        /// Typed view of the running control, set by AttachInterfaces. It stays null if that cast
        /// fails, and CreateSink passes it as the event source.
        /// </summary>
        private global::VECAD_OCXLib._DVecad ocx;

        /// <summary>
        /// Receives the control's event callbacks. It is created in CreateSink and kept here, so
        /// the object registered with the connection point stays referenced as long as the wrapper
        /// does.
        /// </summary>
        private AxVecadEventMulticaster eventMulticaster;

        /// <summary>
        /// Registration returned when the sink is connected; DetachSink calls Disconnect on it to
        /// stop callbacks. It stays null if CreateSink failed.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Each handler field holds the combined delegate list for one control event and is null
        /// while no handler is attached. RaiseOnView and RaiseOnMouseWheel read two of them
        /// directly.
        /// </summary>
        private _DVecadEvents_ViewEventHandler viewHandlers;
        private _DVecadEvents_EngraveEventHandler engraveHandlers;
        private _DVecadEvents_EntEraseEventHandler entEraseHandlers;
        private _DVecadEvents_EntMoveEventHandler entMoveHandlers;
        private _DVecadEvents_CEntGetNameEventHandler cEntGetNameHandlers;
        private _DVecadEvents_CEntGetPropsEventHandler cEntGetPropsHandlers;
        private _DVecadEvents_CEntPutPropEventHandler cEntPutPropHandlers;
        private _DVecadEvents_CEntGetExtsEventHandler cEntGetExtsHandlers;
        private _DVecadEvents_CEntNumGripsEventHandler cEntNumGripsHandlers;
        private _DVecadEvents_CEntGetGripEventHandler cEntGetGripHandlers;
        private _DVecadEvents_CEntMoveGripEventHandler cEntMoveGripHandlers;
        private _DVecadEvents_CEntMoveEventHandler cEntMoveHandlers;
        private _DVecadEvents_CEntRotateEventHandler cEntRotateHandlers;
        private _DVecadEvents_CEntScaleEventHandler cEntScaleHandlers;
        private _DVecadEvents_CEntMirrorEventHandler cEntMirrorHandlers;
        private _DVecadEvents_CEntDisplayEventHandler cEntDisplayHandlers;
        private _DVecadEvents_EntLoadEventHandler entLoadHandlers;
        private _DVecadEvents_EntCopyEventHandler entCopyHandlers;
        private _DVecadEvents_CCmdExecuteEventHandler cCmdExecuteHandlers;
        private _DVecadEvents_CCmdMouseMoveEventHandler cCmdMouseMoveHandlers;
        private _DVecadEvents_MouseSnapEventHandler mouseSnapHandlers;
        private _DVecadEvents_PolyFillEventHandler polyFillHandlers;
        private _DVecadEvents_EntRotateEventHandler entRotateHandlers;
        private _DVecadEvents_EntScaleEventHandler entScaleHandlers;
        private _DVecadEvents_MouseWheelEventHandler mouseWheelHandlers;
        private _DVecadEvents_BlockCreateEventHandler blockCreateHandlers;

        /// <summary>
        /// Hands the class id string to the base constructor, which uses it to create the ActiveX
        /// control. Nothing else is set up here, so ocx and the event sink are filled in later by
        /// the base class's lifecycle calls.
        /// </summary>
        public AxVecad() :
                base("fbeb757f-da29-412d-a107-a29ba6d8d554")
        {
        }

        /// <summary>
        /// Field-like events keep their subscriber list in a backing field that the RaiseOn methods
        /// below read. MouseDown, MouseUp and MouseMove carry an Event suffix, which keeps them
        /// from hiding the same-named mouse events inherited from Control.
        /// </summary>
        public event _DVecadEvents_MouseDownEventHandler MouseDownEvent;

        public event _DVecadEvents_MouseUpEventHandler MouseUpEvent;

        public event _DVecadEvents_MouseMoveEventHandler MouseMoveEvent;

        public event _DVecadEvents_MouseDblClkEventHandler MouseDblClk;

        public event _DVecadEvents_EntSelectEventHandler EntSelect;

        public event _DVecadEvents_DistanceEventHandler Distance;

        /// <summary>
        /// Builds the multicaster and connects it to the control's _DVecadEvents connection point.
        /// It reads ocx, so AttachInterfaces must already have run. If ocx is null or the
        /// connection point is missing, the cookie constructor throws, the catch drops it, and the
        /// control then raises no events.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster is created before the cookie so there is a live sink to
                // register; it keeps this wrapper as parent to route every callback back.
                this.eventMulticaster = new AxVecadEventMulticaster(this);
                // typeof(_DVecadEvents) picks which outgoing interface of the control the sink is
                // attached to; the multicaster implements exactly that interface, as its class
                // declaration states.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(global::VECAD_OCXLib._DVecadEvents));
            }
            catch (global::System.Exception)
            {
            }
        }

        /// <summary>
        /// Ends the connection made in CreateSink so the control stops calling the multicaster. If
        /// CreateSink never set cookie, the call throws and the catch absorbs it, so detaching
        /// without a prior connection ends quietly.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (global::System.Exception)
            {
            }
        }

        /// <summary>
        /// Casts the object returned by GetOcx to the control's _DVecad interface and stores it for
        /// CreateSink and the other wrapper members. When the object does not implement _DVecad,
        /// the cast throws, the exception is dropped and ocx stays null.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((global::VECAD_OCXLib._DVecad)(this.GetOcx()));
            }
            catch (global::System.Exception)
            {
            }
        }

        /// <summary>
        /// The raise methods share one pattern: the multicaster calls them with this wrapper as
        /// sender. A null list means no subscriber, so nothing runs; otherwise every attached
        /// handler is invoked in the order it was added. A handler's exception is not caught here
        /// and propagates back into the multicaster method the control called.
        /// </summary>
        internal void RaiseOnView(object sender, _DVecadEvents_ViewEvent e)
        {
            if ((this.viewHandlers != null))
            {
                this.viewHandlers(sender, e);
            }
        }

        /// <summary>
        /// Reads mouseWheelHandlers directly, like RaiseOnView, rather than a field-like event.
        /// </summary>
        internal void RaiseOnMouseWheel(object sender, _DVecadEvents_MouseWheelEvent e)
        {
            if ((this.mouseWheelHandlers != null))
            {
                this.mouseWheelHandlers(sender, e);
            }
        }

        /// <summary>
        /// Inside this class MouseDownEvent refers to the event's backing delegate, so testing it
        /// for null is how an empty subscriber list is detected.
        /// </summary>
        internal void RaiseOnMouseDown(object sender, _DVecadEvents_MouseDownEvent e)
        {
            if ((this.MouseDownEvent != null))
            {
                this.MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseUp(object sender, _DVecadEvents_MouseUpEvent e)
        {
            if ((this.MouseUpEvent != null))
            {
                this.MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMove(object sender, _DVecadEvents_MouseMoveEvent e)
        {
            if ((this.MouseMoveEvent != null))
            {
                this.MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDblClk(object sender, _DVecadEvents_MouseDblClkEvent e)
        {
            if ((this.MouseDblClk != null))
            {
                this.MouseDblClk(sender, e);
            }
        }

        /// <summary>
        /// e.hEnt and e.bSelect reach handlers exactly as the control sent them, both as int.
        /// </summary>
        internal void RaiseOnEntSelect(object sender, _DVecadEvents_EntSelectEvent e)
        {
            if ((this.EntSelect != null))
            {
                this.EntSelect(sender, e);
            }
        }

        /// <summary>
        /// The distance in e.dist comes from the control; nothing on this path checks it against
        /// the two points in the same event.
        /// </summary>
        internal void RaiseOnDistance(object sender, _DVecadEvents_DistanceEvent e)
        {
            if ((this.Distance != null))
            {
                this.Distance(sender, e);
            }
        }

    }

    /// <summary>
    /// Implements the control's event interface so it can be registered as the sink. The connection
    /// point calls its methods, and each one packs the callback arguments into a new event object
    /// and forwards it to the matching RaiseOn method of parent.
    /// </summary>
    public class AxVecadEventMulticaster : global::VECAD_OCXLib._DVecadEvents
    {
        /// <summary>
        /// The wrapper the events are reported on; set once in the constructor and not changed
        /// afterwards.
        /// </summary>
        private AxVecad parent;

        public AxVecadEventMulticaster(AxVecad parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Passes parent rather than this as sender, so handlers see the AxVecad they subscribed
        /// to. The event object is not read again after the raise returns, so values a handler
        /// writes into its fields do not reach the control.
        /// </summary>
        public virtual void View(double scale, double dwgLeft, double dwgBottom, double dwgRight, double dwgTop)
        {
            // A new object per callback, so a handler that keeps a reference sees values that
            // later callbacks do not overwrite.
            _DVecadEvents_ViewEvent selfevent = new _DVecadEvents_ViewEvent(scale, dwgLeft, dwgBottom, dwgRight, dwgTop);
            this.parent.RaiseOnView(this.parent, selfevent);
        }

        /// <summary>
        /// Button, flags, the integer x, y and the two doubles are copied in the order the control
        /// supplied them. For a call (1, 0, 120, 45, 10.5, 3.25) the handler sees button 1, x 120,
        /// y 45 and xdwg 10.5.
        /// </summary>
        public virtual void MouseDown(int button, int flags, int x, int y, double xdwg, double ydwg)
        {
            _DVecadEvents_MouseDownEvent selfevent = new _DVecadEvents_MouseDownEvent(button, flags, x, y, xdwg, ydwg);
            this.parent.RaiseOnMouseDown(this.parent, selfevent);
        }

        public virtual void MouseUp(int button, int flags, int x, int y, double xdwg, double ydwg)
        {
            _DVecadEvents_MouseUpEvent selfevent = new _DVecadEvents_MouseUpEvent(button, flags, x, y, xdwg, ydwg);
            this.parent.RaiseOnMouseUp(this.parent, selfevent);
        }

        /// <summary>
        /// Runs once for every move the control reports, so any work a subscriber does runs that
        /// often too.
        /// </summary>
        public virtual void MouseMove(int button, int flags, int x, int y, double xdwg, double ydwg)
        {
            _DVecadEvents_MouseMoveEvent selfevent = new _DVecadEvents_MouseMoveEvent(button, flags, x, y, xdwg, ydwg);
            this.parent.RaiseOnMouseMove(this.parent, selfevent);
        }

        public virtual void MouseDblClk(int button, int flags, int x, int y, double xdwg, double ydwg)
        {
            _DVecadEvents_MouseDblClkEvent selfevent = new _DVecadEvents_MouseDblClkEvent(button, flags, x, y, xdwg, ydwg);
            this.parent.RaiseOnMouseDblClk(this.parent, selfevent);
        }

        /// <summary>
        /// Carries only flags, the wheel delta and integer x, y, with no drawing coordinates; delta
        /// is passed on unchanged, sign included.
        /// </summary>
        public virtual void MouseWheel(int flags, int delta, int x, int y)
        {
            _DVecadEvents_MouseWheelEvent selfevent = new _DVecadEvents_MouseWheelEvent(flags, delta, x, y);
            this.parent.RaiseOnMouseWheel(this.parent, selfevent);
        }

        /// <summary>
        /// bSelect stays an int rather than becoming a bool, so handlers decide for themselves how
        /// to read its value.
        /// </summary>
        public virtual void EntSelect(int hEnt, int bSelect)
        {
            _DVecadEvents_EntSelectEvent selfevent = new _DVecadEvents_EntSelectEvent(hEnt, bSelect);
            this.parent.RaiseOnEntSelect(this.parent, selfevent);
        }

        /// <summary>
        /// dist is forwarded as given, alongside the two endpoints.
        /// </summary>
        public virtual void Distance(double x1, double y1, double x2, double y2, double dist)
        {
            _DVecadEvents_DistanceEvent selfevent = new _DVecadEvents_DistanceEvent(x1, y1, x2, y2, dist);
            this.parent.RaiseOnDistance(this.parent, selfevent);
        }

    }

    /// <summary>
    /// The event data classes hold plain public fields set once by their constructor. There is no
    /// validation, so any value the control reports, including zero or negative extents, is passed
    /// through as is.
    /// </summary>
    public class _DVecadEvents_ViewEvent
    {
        public double scale;

        public double dwgLeft;

        public double dwgBottom;

        public double dwgRight;

        public double dwgTop;

        /// <summary>
        /// Parameters are assigned to fields of the same name, so swapped arguments at a call site
        /// would misplace the edges without any error. The multicaster passes them in declaration
        /// order.
        /// </summary>
        public _DVecadEvents_ViewEvent(double scale, double dwgLeft, double dwgBottom, double dwgRight, double dwgTop)
        {
            this.scale = scale;
            this.dwgLeft = dwgLeft;
            this.dwgBottom = dwgBottom;
            this.dwgRight = dwgRight;
            this.dwgTop = dwgTop;
        }
    }

    /// <summary>
    /// Mouse event data keeps the integer pair x, y and the double pair xdwg, ydwg side by side;
    /// neither pair is converted into the other here.
    /// </summary>
    public class _DVecadEvents_MouseDownEvent
    {
        public int button;

        public int flags;

        public int x;

        public int y;

        public double xdwg;

        public double ydwg;

        public _DVecadEvents_MouseDownEvent(int button, int flags, int x, int y, double xdwg, double ydwg)
        {
            this.button = button;
            this.flags = flags;
            this.x = x;
            this.y = y;
            this.xdwg = xdwg;
            this.ydwg = ydwg;
        }
    }

    public class _DVecadEvents_MouseUpEvent
    {
        public int button;

        public int flags;

        public int x;

        public int y;

        public double xdwg;

        public double ydwg;

        public _DVecadEvents_MouseUpEvent(int button, int flags, int x, int y, double xdwg, double ydwg)
        {
            this.button = button;
            this.flags = flags;
            this.x = x;
            this.y = y;
            this.xdwg = xdwg;
            this.ydwg = ydwg;
        }
    }

    public class _DVecadEvents_MouseMoveEvent
    {
        public int button;

        public int flags;

        public int x;

        public int y;

        public double xdwg;

        public double ydwg;

        public _DVecadEvents_MouseMoveEvent(int button, int flags, int x, int y, double xdwg, double ydwg)
        {
            this.button = button;
            this.flags = flags;
            this.x = x;
            this.y = y;
            this.xdwg = xdwg;
            this.ydwg = ydwg;
        }
    }

    public class _DVecadEvents_MouseDblClkEvent
    {
        public int button;

        public int flags;

        public int x;

        public int y;

        public double xdwg;

        public double ydwg;

        public _DVecadEvents_MouseDblClkEvent(int button, int flags, int x, int y, double xdwg, double ydwg)
        {
            this.button = button;
            this.flags = flags;
            this.x = x;
            this.y = y;
            this.xdwg = xdwg;
            this.ydwg = ydwg;
        }
    }

    /// <summary>
    /// Unlike the other mouse event classes, wheel data has no button field.
    /// </summary>
    public class _DVecadEvents_MouseWheelEvent
    {
        public int flags;

        public int delta;

        public int x;

        public int y;

        public _DVecadEvents_MouseWheelEvent(int flags, int delta, int x, int y)
        {
            this.flags = flags;
            this.delta = delta;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// hEnt is an integer entity handle copied from the callback.
    /// </summary>
    public class _DVecadEvents_EntSelectEvent
    {
        public int hEnt;

        public int bSelect;

        public _DVecadEvents_EntSelectEvent(int hEnt, int bSelect)
        {
            this.hEnt = hEnt;
            this.bSelect = bSelect;
        }
    }

    /// <summary>
    /// Two points and a distance, all doubles.
    /// </summary>
    public class _DVecadEvents_DistanceEvent
    {
        public double x1;

        public double y1;

        public double x2;

        public double y2;

        public double dist;

        public _DVecadEvents_DistanceEvent(double x1, double y1, double x2, double y2, double dist)
        {
            this.x1 = x1;
            this.y1 = y1;
            this.x2 = x2;
            this.y2 = y2;
            this.dist = dist;
        }
    }

    /// <summary>
    /// Carries a single command number; the class only stores it.
    /// </summary>
    public class _DVecadEvents_ExecuteEvent
    {
        public int command;

        public _DVecadEvents_ExecuteEvent(int command)
        {
            this.command = command;
        }
    }

    /// <summary>
    /// The constructor does not check szFontName, so a null name is stored as null.
    /// </summary>
    public class _DVecadEvents_FontReplaceEvent
    {
        public string szFontName;

        public _DVecadEvents_FontReplaceEvent(string szFontName)
        {
            this.szFontName = szFontName;
        }
    }

    /// <summary>
    /// GripDragEvent and GripMoveEvent have the same shape: an entity handle, a grip index and a
    /// double position.
    /// </summary>
    public class _DVecadEvents_GripDragEvent
    {
        public int hEnt;

        public int iGrip;

        public double x;

        public double y;

        public _DVecadEvents_GripDragEvent(int hEnt, int iGrip, double x, double y)
        {
            this.hEnt = hEnt;
            this.iGrip = iGrip;
            this.x = x;
            this.y = y;
        }
    }

    public class _DVecadEvents_GripMoveEvent
    {
        public int hEnt;

        public int iGrip;

        public double x;

        public double y;

        public _DVecadEvents_GripMoveEvent(int hEnt, int iGrip, double x, double y)
        {
            this.hEnt = hEnt;
            this.iGrip = iGrip;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Key code plus flags, both as ints.
    /// </summary>
    public class _DVecadEvents_KeyDownEvent
    {
        public int keyCode;

        public int flags;

        public _DVecadEvents_KeyDownEvent(int keyCode, int flags)
        {
            this.keyCode = keyCode;
            this.flags = flags;
        }
    }

    /// <summary>
    /// bSave is an int kept alongside the file name; the class does not interpret it.
    /// </summary>
    public class _DVecadEvents_LoadSaveEvent
    {
        public string szFileName;

        public int bSave;

        public _DVecadEvents_LoadSaveEvent(string szFileName, int bSave)
        {
            this.szFileName = szFileName;
            this.bSave = bSave;
        }
    }

    public class _DVecadEvents_MouseSnapEvent
    {
        public double x;

        public double y;

        public _DVecadEvents_MouseSnapEvent(double x, double y)
        {
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// hDC is stored as a 32-bit int.
    /// </summary>
    public class _DVecadEvents_PaintEvent
    {
        public int hDC;

        public _DVecadEvents_PaintEvent(int hDC)
        {
            this.hDC = hDC;
        }
    }

    public class _DVecadEvents_PolyFillEvent
    {
        public int hEnt;

        public _DVecadEvents_PolyFillEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_PromptEvent
    {
        public string szText;

        public _DVecadEvents_PromptEvent(string szText)
        {
            this.szText = szText;
        }
    }

    public class _DVecadEvents_RegenEvent
    {
        public int hDwg;

        public _DVecadEvents_RegenEvent(int hDwg)
        {
            this.hDwg = hDwg;
        }
    }

    public class _DVecadEvents_SaveDibEvent
    {
        public string szFileName;

        public _DVecadEvents_SaveDibEvent(string szFileName)
        {
            this.szFileName = szFileName;
        }
    }

    public class _DVecadEvents_SelPageEvent
    {
        public int hPage;

        public _DVecadEvents_SelPageEvent(int hPage)
        {
            this.hPage = hPage;
        }
    }

    /// <summary>
    /// Many of the following classes carry only hEnt. Each is its own type, so a handler's delegate
    /// signature states which event it handles.
    /// </summary>
    public class _DVecadEvents_EngraveEvent
    {
        public int hEnt;

        public _DVecadEvents_EngraveEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_EntEraseEvent
    {
        public int hEnt;

        public _DVecadEvents_EntEraseEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_EntMoveEvent
    {
        public int hEnt;

        public _DVecadEvents_EntMoveEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_CEntGetNameEvent
    {
        public int hEnt;

        public _DVecadEvents_CEntGetNameEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_CEntGetPropsEvent
    {
        public int hEnt;

        public _DVecadEvents_CEntGetPropsEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    /// <summary>
    /// idProp is stored next to hEnt, identifying which property the event concerns.
    /// </summary>
    public class _DVecadEvents_CEntPutPropEvent
    {
        public int hEnt;

        public int idProp;

        public _DVecadEvents_CEntPutPropEvent(int hEnt, int idProp)
        {
            this.hEnt = hEnt;
            this.idProp = idProp;
        }
    }

    public class _DVecadEvents_CEntGetExtsEvent
    {
        public int hEnt;

        public _DVecadEvents_CEntGetExtsEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_CEntNumGripsEvent
    {
        public int hEnt;

        public _DVecadEvents_CEntNumGripsEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    /// <summary>
    /// iGrip is stored with hEnt; its range is not checked here.
    /// </summary>
    public class _DVecadEvents_CEntGetGripEvent
    {
        public int hEnt;

        public int iGrip;

        public _DVecadEvents_CEntGetGripEvent(int hEnt, int iGrip)
        {
            this.hEnt = hEnt;
            this.iGrip = iGrip;
        }
    }

    public class _DVecadEvents_CEntMoveGripEvent
    {
        public int hEnt;

        public int iGrip;

        public _DVecadEvents_CEntMoveGripEvent(int hEnt, int iGrip)
        {
            this.hEnt = hEnt;
            this.iGrip = iGrip;
        }
    }

    public class _DVecadEvents_CEntMoveEvent
    {
        public int hEnt;

        public _DVecadEvents_CEntMoveEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_CEntRotateEvent
    {
        public int hEnt;

        public _DVecadEvents_CEntRotateEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_CEntScaleEvent
    {
        public int hEnt;

        public _DVecadEvents_CEntScaleEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_CEntMirrorEvent
    {
        public int hEnt;

        public _DVecadEvents_CEntMirrorEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_CEntDisplayEvent
    {
        public int hEnt;

        public _DVecadEvents_CEntDisplayEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_EntLoadEvent
    {
        public int hEnt;

        public _DVecadEvents_EntLoadEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_EntCopyEvent
    {
        public int hEnt;

        public _DVecadEvents_EntCopyEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_CCmdExecuteEvent
    {
        public int command;

        public _DVecadEvents_CCmdExecuteEvent(int command)
        {
            this.command = command;
        }
    }

    /// <summary>
    /// Double coordinates only, with no integer window position.
    /// </summary>
    public class _DVecadEvents_CCmdMouseMoveEvent
    {
        public double x;

        public double y;

        public _DVecadEvents_CCmdMouseMoveEvent(double x, double y)
        {
            this.x = x;
            this.y = y;
        }
    }

    public class _DVecadEvents_EntRotateEvent
    {
        public int hEnt;

        public _DVecadEvents_EntRotateEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    public class _DVecadEvents_EntScaleEvent
    {
        public int hEnt;

        public _DVecadEvents_EntScaleEvent(int hEnt)
        {
            this.hEnt = hEnt;
        }
    }

    /// <summary>
    /// Carries hBlock rather than an entity handle.
    /// </summary>
    public class _DVecadEvents_BlockCreateEvent
    {
        public int hBlock;

        public _DVecadEvents_BlockCreateEvent(int hBlock)
        {
            this.hBlock = hBlock;
        }
    }

    /// <summary>
    /// Each delegate pairs an object sender with one event data class, and the handler fields above
    /// are typed by them. Changing a signature here changes what every subscriber must accept.
    /// </summary>
    public delegate void _DVecadEvents_EngraveEventHandler(object sender, _DVecadEvents_EngraveEvent e);

    public delegate void _DVecadEvents_EntEraseEventHandler(object sender, _DVecadEvents_EntEraseEvent e);

    public delegate void _DVecadEvents_EntMoveEventHandler(object sender, _DVecadEvents_EntMoveEvent e);

    public delegate void _DVecadEvents_CEntGetNameEventHandler(object sender, _DVecadEvents_CEntGetNameEvent e);

    public delegate void _DVecadEvents_CEntGetPropsEventHandler(object sender, _DVecadEvents_CEntGetPropsEvent e);

    public delegate void _DVecadEvents_CEntPutPropEventHandler(object sender, _DVecadEvents_CEntPutPropEvent e);

    public delegate void _DVecadEvents_CEntGetExtsEventHandler(object sender, _DVecadEvents_CEntGetExtsEvent e);

    public delegate void _DVecadEvents_CEntNumGripsEventHandler(object sender, _DVecadEvents_CEntNumGripsEvent e);

    public delegate void _DVecadEvents_CEntGetGripEventHandler(object sender, _DVecadEvents_CEntGetGripEvent e);

    public delegate void _DVecadEvents_CEntMoveGripEventHandler(object sender, _DVecadEvents_CEntMoveGripEvent e);

    public delegate void _DVecadEvents_CEntMoveEventHandler(object sender, _DVecadEvents_CEntMoveEvent e);

    public delegate void _DVecadEvents_CEntRotateEventHandler(object sender, _DVecadEvents_CEntRotateEvent e);

    public delegate void _DVecadEvents_CEntScaleEventHandler(object sender, _DVecadEvents_CEntScaleEvent e);

    public delegate void _DVecadEvents_CEntMirrorEventHandler(object sender, _DVecadEvents_CEntMirrorEvent e);

    public delegate void _DVecadEvents_CEntDisplayEventHandler(object sender, _DVecadEvents_CEntDisplayEvent e);

    public delegate void _DVecadEvents_EntLoadEventHandler(object sender, _DVecadEvents_EntLoadEvent e);

    public delegate void _DVecadEvents_EntCopyEventHandler(object sender, _DVecadEvents_EntCopyEvent e);

    public delegate void _DVecadEvents_CCmdExecuteEventHandler(object sender, _DVecadEvents_CCmdExecuteEvent e);

    public delegate void _DVecadEvents_CCmdMouseMoveEventHandler(object sender, _DVecadEvents_CCmdMouseMoveEvent e);

    public delegate void _DVecadEvents_EntRotateEventHandler(object sender, _DVecadEvents_EntRotateEvent e);

    public delegate void _DVecadEvents_EntScaleEventHandler(object sender, _DVecadEvents_EntScaleEvent e);

    public delegate void _DVecadEvents_BlockCreateEventHandler(object sender, _DVecadEvents_BlockCreateEvent e);

    /// <summary>
    /// Delegate type of the Distance event; RaiseOnDistance invokes it with the wrapper as sender.
    /// </summary>
    public delegate void _DVecadEvents_DistanceEventHandler(object sender, _DVecadEvents_DistanceEvent e);

}
