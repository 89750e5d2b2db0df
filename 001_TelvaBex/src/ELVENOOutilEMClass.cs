/*
 * Declares a COM-imported class, creatable with new, whose members have no managed bodies and are
 * forwarded to the native COM object. It also exposes the COM event source _IEFIOutilEMEvents
 * through the _IEFIOutilEMEvents_Event interface, so managed handlers can subscribe to events the
 * object raises.
 */
namespace TelvaBex {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///ELVENOOutilEMClass
    ///</summary>
    [ComImport]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [GuidAttribute("380412DE-F2D1-4782-8F96-A290EAC180BF")]
    [ComSourceInterfacesAttribute("TelvaBex._IEFIOutilEMEvents\0\0")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class ELVENOOutilEMClass : IEFIOutilEM, ELVENOOutilEM, _IEFIOutilEMEvents_Event {
        
        /// <summary>
        /// The parameter is typed object, and the runtime passes its IDispatch pointer rather than
        /// a specific interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern bool InitOutil([MarshalAs(UnmanagedType.IDispatch)] object ELVENOOutil);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine TraceTournage([MarshalAs(UnmanagedType.Interface)] ELVENOArrete ArrDeplacement);
        
        /// <summary>
        /// VD and VF cross as COM interface pointers, like ArrDeplacement, and the runtime wraps
        /// the returned ELVENOMesh.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOMesh VolumeDeplaceFraisage([MarshalAs(UnmanagedType.Interface)] ELVENOArrete ArrDeplacement, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VD, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VF);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOMesh VolumeDeplaceTournage([MarshalAs(UnmanagedType.Interface)] ELVENOArrete ArrDeplacement);
    }
}
