#pragma warning disable 1591

namespace TKTINVUCLib {
    /// <summary>
    /// With ClassInterfaceType.None no class interface is produced for COM, so COM clients reach a
    /// helper only through the _DtktinvucEvents interface it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    internal sealed class _DtktinvucEvents_SinkHelper : _DtktinvucEvents {
        
        /// <summary>
        /// Public so that code holding a helper can store and read it; in COM connection points,
        /// Advise hands back an int cookie and Unadvise takes that same value to end the
        /// connection.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Zero is the starting cookie until a caller stores another value.
        /// </summary>
        internal _DtktinvucEvents_SinkHelper() {
            m_dwCookie = 0;
        }
    }
    
    
    internal sealed class _DtktinvucEvents_EventProvider : _DtktinvucEvents_Event, System.IDisposable {
        
        /// <summary>
        /// The COM object given to the constructor, seen through its connection-point container
        /// interface; Init reads it, so it must be set before Init runs.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Sink helper list, created empty by Init and null until Init has run.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Holds the connection point Init finds for one outgoing interface; null before Init.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point for a fixed interface ID on the stored container, keeps it
        /// and starts a fresh empty helper list; calling it again replaces both fields and drops
        /// any helpers already listed.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.UCOMIConnectionPoint tempConnectionPoint = null;
            // The Guid(byte[]) constructor needs exactly 16 bytes and throws ArgumentException for
            // any other length; altering any byte asks the container for a different interface.
            System.Guid tmpGuid = new System.Guid(new byte[] {
                        14,
                        46,
                        90,
                        243,
                        101,
                        63,
                        91,
                        73,
                        188,
                        149,
                        113,
                        38,
                        29,
                        16,
                        209,
                        207});
            // A failing HRESULT from FindConnectionPoint is raised by interop as a COMException,
            // for example when the object has no connection point for this ID, and the two
            // assignments below are then skipped.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out tempConnectionPoint);
            // Because the lookup runs first, the connection point and the list are either both set
            // by one Init call or both left as they were.
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.UCOMIConnectionPoint)(tempConnectionPoint));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// For a COM wrapper the explicit cast queries the object and throws InvalidCastException
        /// if it lacks the container interface; only the container is stored here, and the other
        /// two fields stay null until Init.
        /// </summary>
        public _DtktinvucEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// The only step tells the garbage collector to skip this instance's finalizer; the three
        /// fields are left as they are.
        /// </summary>
        public void Dispose() {
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Same shape as _DtktinvucEvents_SinkHelper but for _ItktinvucLinkEvents, which is the only
    /// interface COM clients see on it.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    internal sealed class _ItktinvucLinkEvents_SinkHelper : _ItktinvucLinkEvents {
        
        /// <summary>
        /// Public cookie, zero until a caller stores another value.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// A new helper always starts at cookie zero.
        /// </summary>
        internal _ItktinvucLinkEvents_SinkHelper() {
            m_dwCookie = 0;
        }
    }
    
    
    /// <summary>
    /// Follows the same order as _DtktinvucEvents_EventProvider: the constructor stores the
    /// container, then Init finds the connection point and creates the list.
    /// </summary>
    internal sealed class _ItktinvucLinkEvents_EventProvider : _ItktinvucLinkEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Set by the constructor and read by Init.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Null until Init creates it empty.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null until Init's lookup succeeds.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Same sequence as the first provider's Init with its own interface ID; a failed lookup
        /// throws before either later field is assigned.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.UCOMIConnectionPoint tempConnectionPoint = null;
            // Must stay 16 bytes long, or the Guid constructor throws.
            System.Guid tmpGuid = new System.Guid(new byte[] {
                        54,
                        161,
                        143,
                        38,
                        16,
                        175,
                        235,
                        66,
                        173,
                        68,
                        189,
                        12,
                        84,
                        206,
                        78,
                        39});
            // Throws COMException when the container has no connection point for this ID.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out tempConnectionPoint);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.UCOMIConnectionPoint)(tempConnectionPoint));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Throws InvalidCastException when the object passed in is not a connection-point
        /// container.
        /// </summary>
        public _ItktinvucLinkEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Suppresses finalization and changes no field.
        /// </summary>
        public void Dispose() {
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Sink helper for _ItkFeatureEvents, exposed to COM only through that interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    internal sealed class _ItkFeatureEvents_SinkHelper : _ItkFeatureEvents {
        
        /// <summary>
        /// Cookie field, public and zero after construction.
        /// </summary>
        public int m_dwCookie;
        
        internal _ItkFeatureEvents_SinkHelper() {
            m_dwCookie = 0;
        }
    }
    
    
    /// <summary>
    /// Event provider for _ItkFeatureEvents; as with the other two providers, construction must
    /// precede Init.
    /// </summary>
    internal sealed class _ItkFeatureEvents_EventProvider : _ItkFeatureEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Container read by Init; assigned only by the constructor.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Empty after Init, null before it.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Connection point found by Init for this provider's interface ID.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Same lookup and list setup as the other providers' Init, with this provider's 16-byte
        /// ID.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.UCOMIConnectionPoint tempConnectionPoint = null;
            System.Guid tmpGuid = new System.Guid(new byte[] {
                        225,
                        143,
                        251,
                        112,
                        110,
                        76,
                        3,
                        74,
                        181,
                        70,
                        9,
                        215,
                        37,
                        223,
                        94,
                        195});
            // A failing lookup raises COMException and leaves the connection point and list
            // unchanged.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGuid, out tempConnectionPoint);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.UCOMIConnectionPoint)(tempConnectionPoint));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// The cast throws InvalidCastException when the object is not a connection-point
        /// container.
        /// </summary>
        public _ItkFeatureEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Tells the garbage collector to skip the finalizer; nothing else happens.
        /// </summary>
        public void Dispose() {
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// Five modes numbered 0 to 4; each name and value matches
    /// __MIDL___MIDL_itf_tktinvuc_0256_0001, so a cast between the two by number keeps the same
    /// name, e.g. ZoomOut is 2 in both.
    /// </summary>
    public enum CursorMode {
        
        Pan = 0,
        
        ZoomIn = 1,
        
        ZoomOut = 2,
        
        SuperRotate = 3,
        
        None = 4,
    }
    
    /// <summary>
    /// Dual interface reachable both by vtable and by IDispatch; for a ComImport interface, member
    /// order sets the vtable slots, so reordering or inserting members makes early-bound calls
    /// reach the wrong method.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute((System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual))]
    [System.Runtime.InteropServices.Guid("69020432-4CFA-4BC5-89E8-EC450BF35264")]
    public interface ItkCoordinateMapper {
        
        /// <summary>
        /// Takes px, py, pz and returns three doubles through the ref parameters; In plus Out means
        /// the callee sees the caller's current values and writes results back, and C# requires
        /// each ref variable to be assigned before the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void ProjToOpenGL(
                        [System.Runtime.InteropServices.In()] double px, 
                        [System.Runtime.InteropServices.In()] double py, 
                        [System.Runtime.InteropServices.In()] double pz, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double glx, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double gly, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double glz);

        /// <summary>
        /// Mirrors ProjToOpenGL in its signature: glx, gly, glz go in and px, py, pz come back
        /// through ref.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void OpenGLToProj(
                        [System.Runtime.InteropServices.In()] double glx, 
                        [System.Runtime.InteropServices.In()] double gly, 
                        [System.Runtime.InteropServices.In()] double glz, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double px, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double py, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double pz);
        
        /// <summary>
        /// Takes two doubles and writes a Column and a Row int back through ref; how fractional
        /// inputs become integers is decided by the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void ProjToTexImage(
                        [System.Runtime.InteropServices.In()] double wx, 
                        [System.Runtime.InteropServices.In()] double wy, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int Column, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int Row);
        
        /// <summary>
        /// Takes integer Column and Row and writes two doubles back through px and py.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void TexImageToProj(
                        [System.Runtime.InteropServices.In()] int Column, 
                        [System.Runtime.InteropServices.In()] int Row, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double px, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double py);
        
        /// <summary>
        /// One double in and one double returned by value; late-bound callers reach it as dispatch
        /// ID 6.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        double InvertY(
                        [System.Runtime.InteropServices.In()] double y);
    }
    
    /// <summary>
    /// Dual interface, so early-bound calls depend on member order and late-bound calls on the
    /// DispId values; both must stay fixed.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute((System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual))]
    [System.Runtime.InteropServices.Guid("5F327B1E-EC1D-4B11-8FCB-20793D77614E")]
    public interface ItkFeature {
        
        /// <summary>
        /// ViewMode crosses as its tkViewMode integer and TinScale as a double;
        /// ParticipatorPosition and ParticipatorLookAt are ref, so each passes the address of an
        /// assigned double variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void Draw(
                        [System.Runtime.InteropServices.In()] tkViewMode ViewMode, 
                        [System.Runtime.InteropServices.In()] double TinScale, 
                        [System.Runtime.InteropServices.In()] ref double ParticipatorPosition, 
                        [System.Runtime.InteropServices.In()] ref double ParticipatorLookAt);
        
        /// <summary>
        /// Filename crosses as a BSTR, and OptionalAttribute lets late-bound callers omit ExParam;
        /// a bool result crosses COM as VARIANT_BOOL, where true is -1 and false is 0.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool Open(
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Filename, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// Three doubles plus an optional BSTR; Translate, Scale and Rotate share this exact
        /// signature, so calling the wrong one of the four still compiles.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void Position(
                        [System.Runtime.InteropServices.In()] double x, 
                        [System.Runtime.InteropServices.In()] double y, 
                        [System.Runtime.InteropServices.In()] double z, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// Same arguments as Position, sent under dispatch ID 4.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void Translate(
                        [System.Runtime.InteropServices.In()] double x, 
                        [System.Runtime.InteropServices.In()] double y, 
                        [System.Runtime.InteropServices.In()] double z, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// Same arguments as Position, sent under dispatch ID 5.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        void Scale(
                        [System.Runtime.InteropServices.In()] double x, 
                        [System.Runtime.InteropServices.In()] double y, 
                        [System.Runtime.InteropServices.In()] double z, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// Same arguments as Position, sent under dispatch ID 6.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        void Rotate(
                        [System.Runtime.InteropServices.In()] double x, 
                        [System.Runtime.InteropServices.In()] double y, 
                        [System.Runtime.InteropServices.In()] double z, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// No arguments and no result; dispatch ID 7.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        void Build();
        
        /// <summary>
        /// No arguments and no result; late-bound calls reach it as dispatch ID 9.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        void Destruct();
    }
    
    /// <summary>
    /// Both members move a System.IntPtr, which interop passes as a bare pointer-sized value with
    /// no reference counting or lifetime tracking, so whoever owns the pointed-to object must keep
    /// it alive while the other side holds the value.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute((System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual))]
    [System.Runtime.InteropServices.ComConversionLossAttribute()]
    [System.Runtime.InteropServices.Guid("E8E29163-2CE6-43B2-B64C-802198D87AEC")]
    public interface ItktinvucLink {
        
        /// <summary>
        /// The value is handed over as is; the runtime neither checks nor pins what it points to.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void SetObject(
                        [System.Runtime.InteropServices.In()] System.IntPtr Object);
        
        /// <summary>
        /// Returns the stored pointer value; nothing in interop confirms it still points to a live
        /// object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        System.IntPtr GetObject();
    }
    
    /// <summary>
    /// InterfaceIsIDispatch makes this dispatch-only: every call goes through IDispatch.Invoke with
    /// the DispId, so here the IDs, not member order, select the method, and changing one sends
    /// calls to a different member or to none.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute((System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden))]
    [System.Runtime.InteropServices.Guid("C600E1E8-2528-429F-8D01-B4E0C47237C7")]
    public interface _Dtktinvuc {
        
        /// <summary>
        /// Dispatch ID 18; the bool result crosses as VARIANT_BOOL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        bool Initialize();
        
        /// <summary>
        /// Dispatch ID 19, no arguments or result.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        void Uninitialize();
        
        /// <summary>
        /// Dispatch ID 20, returning a bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        bool Build();
        
        /// <summary>
        /// The IDispatch result arrives as an object; callers reach its members late bound or by
        /// casting to an interface the object implements.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object BuildLink();
        
        /// <summary>
        /// Link is marshalled as IDispatch, so the argument must be an object that can expose
        /// IDispatch; a managed object passed here is wrapped for COM.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        void AttachChildLink([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Link);
        
        /// <summary>
        /// Dispatch ID 23, no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        void DiscardChildLink();
        
        /// <summary>
        /// Returns an IDispatch object in the same way as BuildLink.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        object SnapShot();
        
        /// <summary>
        /// Feature crosses as IDispatch and Visible as VARIANT_BOOL; an int comes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        int AddFeature([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Feature, bool Visible);

        /// <summary>
        /// Takes one int named FeatureHandle under dispatch ID 26.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        void RemoveFeature(int FeatureHandle);

        /// <summary>
        /// Dispatch ID 27, no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        void ClearFeatures();
        
        /// <summary>
        /// Both Filename and Scriptname cross as BSTRs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        void RunScript([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Filename, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Scriptname);
        
        /// <summary>
        /// Dispatch ID 29, no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        void Redraw();
        
        /// <summary>
        /// Three doubles passed by value under dispatch ID 30.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        void LightPosition(double x, double y, double z);
    }
    
    /// <summary>
    /// Same five names with the same values 0 to 4 as CursorMode.
    /// </summary>
    public enum __MIDL___MIDL_itf_tktinvuc_0256_0001 {
        
        Pan = 0,
        
        ZoomIn = 1,
        
        ZoomOut = 2,
        
        SuperRotate = 3,
        
        None = 4,
    }
    
    /// <summary>
    /// FCanCreate means new tkCoordinateMapperClass() activates the COM class whose class ID is
    /// this Guid; that class must be registered on the machine, or construction throws
    /// COMException.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("2BC0BFB6-EA5A-4FD5-9EAE-C3F6A6D32F17")]
    public class tkCoordinateMapperClass : ItkCoordinateMapper, tkCoordinateMapper {
        
        /// <summary>
        /// extern virtual with no body: the runtime supplies it and forwards the call with its
        /// arguments to the COM object's ItkCoordinateMapper.ProjToOpenGL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern void ProjToOpenGL(
                        [System.Runtime.InteropServices.In()] double px, 
                        [System.Runtime.InteropServices.In()] double py, 
                        [System.Runtime.InteropServices.In()] double pz, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double glx, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double gly, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double glz);
        
        /// <summary>
        /// Forwarded to OpenGLToProj on the COM object; ref results come back as there.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern void OpenGLToProj(
                        [System.Runtime.InteropServices.In()] double glx, 
                        [System.Runtime.InteropServices.In()] double gly, 
                        [System.Runtime.InteropServices.In()] double glz, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double px, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double py, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double pz);
        
        /// <summary>
        /// Same signature and dispatch ID 3 as ItkCoordinateMapper.ProjToTexImage.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void ProjToTexImage(
                        [System.Runtime.InteropServices.In()] double wx, 
                        [System.Runtime.InteropServices.In()] double wy, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int Column, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int Row);
        
        /// <summary>
        /// Same signature and dispatch ID 4 as ItkCoordinateMapper.TexImageToProj.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern void TexImageToProj(
                        [System.Runtime.InteropServices.In()] int Column, 
                        [System.Runtime.InteropServices.In()] int Row, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double px, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref double py);
        
        /// <summary>
        /// Dispatch ID 6 matches ItkCoordinateMapper.InvertY.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern double InvertY(
                        [System.Runtime.InteropServices.In()] double y);
    }
    
    /// <summary>
    /// ComSourceInterfaces lists outgoing interfaces as names separated by a null character and
    /// ended by two, here just _ItkFeatureEvents; the class also implements
    /// _ItkFeatureEvents_Event, which _ItkFeatureEvents_EventProvider implements too.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("TKTINVUCLib._ItkFeatureEvents\0\0")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("D8BA7936-689F-4F8D-AC40-91A7D2E5ABB4")]
    public class tkFeatureClass : ItkFeature, tkFeature, _ItkFeatureEvents_Event {
        
        /// <summary>
        /// Signature and dispatch ID 1 match ItkFeature.Draw, where the runtime forwards the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern void Draw(
                        [System.Runtime.InteropServices.In()] tkViewMode ViewMode, 
                        [System.Runtime.InteropServices.In()] double TinScale, 
                        [System.Runtime.InteropServices.In()] ref double ParticipatorPosition, 
                        [System.Runtime.InteropServices.In()] ref double ParticipatorLookAt);
        
        /// <summary>
        /// Forwards to ItkFeature.Open with the same BSTR marshalling.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern bool Open(
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Filename, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// Forwards to ItkFeature.Position, dispatch ID 3.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void Position(
                        [System.Runtime.InteropServices.In()] double x, 
                        [System.Runtime.InteropServices.In()] double y, 
                        [System.Runtime.InteropServices.In()] double z, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// Forwards to ItkFeature.Translate, dispatch ID 4.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern void Translate(
                        [System.Runtime.InteropServices.In()] double x, 
                        [System.Runtime.InteropServices.In()] double y, 
                        [System.Runtime.InteropServices.In()] double z, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// Forwards to ItkFeature.Scale, dispatch ID 5.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern void Scale(
                        [System.Runtime.InteropServices.In()] double x, 
                        [System.Runtime.InteropServices.In()] double y, 
                        [System.Runtime.InteropServices.In()] double z, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// Forwards to ItkFeature.Rotate, dispatch ID 6.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern void Rotate(
                        [System.Runtime.InteropServices.In()] double x, 
                        [System.Runtime.InteropServices.In()] double y, 
                        [System.Runtime.InteropServices.In()] double z, 
                        [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ExParam);
        
        /// <summary>
        /// Forwards to ItkFeature.Build, dispatch ID 7.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern void Build();
        
        /// <summary>
        /// Forwards to ItkFeature.Destruct, dispatch ID 9.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern void Destruct();
    }
    
    /// <summary>
    /// Four values 0 to 3; a value crosses COM as its integer, so passing vmBlimp to Draw sends 2.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("5F327B1E-EC1D-4B11-8FCB-20793D77614A")]
    public enum tkViewMode {
        
        vmSuper = 0,
        
        vmParticipator = 1,
        
        vmBlimp = 2,
        
        vmNone = 3,
    }
    
    /// <summary>
    /// FControl with FCanCreate marks a creatable control class; its outgoing interface is
    /// _DtktinvucEvents, the interface _DtktinvucEvents_SinkHelper implements.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute((System.Runtime.InteropServices.TypeLibTypeFlags.FControl | System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("TKTINVUCLib._DtktinvucEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("50B10099-2748-418D-91EF-8CED0496D7A9")]
    public class tktinvucClass : _Dtktinvuc, tktinvuc, _DtktinvucEvents_Event {
        
        /// <summary>
        /// Each member below repeats a _Dtktinvuc signature and DispId, from 18 for Initialize to
        /// 30 for LightPosition, and calls reach the control by those IDs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        public virtual extern bool Initialize();
        
        /// <summary>
        /// Forwarded as dispatch ID 19.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual extern void Uninitialize();
        
        /// <summary>
        /// Forwarded as dispatch ID 20; the bool crosses as VARIANT_BOOL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual extern bool Build();
        
        /// <summary>
        /// The IDispatch result arrives as an object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object BuildLink();
        
        /// <summary>
        /// Link must be an object that can expose IDispatch.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual extern void AttachChildLink([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Link);
        
        /// <summary>
        /// Forwarded as dispatch ID 23.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        public virtual extern void DiscardChildLink();
        
        /// <summary>
        /// Returns an IDispatch object as an object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
        public virtual extern object SnapShot();
        
        /// <summary>
        /// Feature crosses as IDispatch, and the int result comes back by value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual extern int AddFeature([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Feature, bool Visible);
        
        /// <summary>
        /// Forwarded as dispatch ID 26 with one int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        public virtual extern void RemoveFeature(int FeatureHandle);
        
        /// <summary>
        /// Forwarded as dispatch ID 27.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        public virtual extern void ClearFeatures();
        
        /// <summary>
        /// Both strings cross as BSTRs under dispatch ID 28.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        public virtual extern void RunScript([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Filename, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Scriptname);
        
        /// <summary>
        /// Forwarded as dispatch ID 29.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        public virtual extern void Redraw();
        
        /// <summary>
        /// Three doubles passed by value under dispatch ID 30.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        public virtual extern void LightPosition(double x, double y, double z);
    }
}
