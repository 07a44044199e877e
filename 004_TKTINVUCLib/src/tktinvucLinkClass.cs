/*
 * Wraps a creatable COM class whose two methods pass a native-sized integer into and out of the
 * COM object.
 */
#pragma warning disable CS1591

namespace TKTINVUCLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Creating an instance makes the runtime activate the COM class registered under this Guid.
    /// </summary>
    [ComImportAttribute()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfacesAttribute("TKTINVUCLib._ItktinvucLinkEvents\0\0")]
    [GuidAttribute("D610D567-84EE-42ED-B90D-488742989741")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class tktinvucLinkClass : ItktinvucLink, tktinvucLink, _ItktinvucLinkEvents_Event
    {
        
        /// <summary>
        /// The runtime forwards these extern InternalCall methods to the COM object.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void SetObject([InAttribute()] nint Object);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern nint GetObject();

    }

}
#pragma warning restore CS1591
