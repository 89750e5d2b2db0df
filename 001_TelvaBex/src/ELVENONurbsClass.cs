/*
 * Declares a COM-imported class whose methods have no managed bodies; the runtime forwards each
 * call to the native COM object it creates from the class GUID. The two boolean initialisers take
 * their first argument as a VARIANT. The four getters hand back COM interface pointers, which the
 * runtime wraps as EFIPLine.
 */
namespace TelvaBex {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///ELVENONurbsClass
    ///</summary>
    [ComImport]
    [GuidAttribute("3F2AE9C8-6A70-44B4-8656-ED4AD2B4463F")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    public class ELVENONurbsClass : IEFINurbs, ELVENONurbs {
        
        /// <summary>
        /// InternalCall on an extern member routes the call to the COM object, and DispId 1 is the
        /// identifier used when the method is called late-bound through IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern bool InitNurbs([MarshalAs(UnmanagedType.Struct)] object V, bool Nurbs2D);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern bool InitNurbstdtf([MarshalAs(UnmanagedType.Struct)] object V, bool Nurbs2D, double td, double tf);
        
        /// <summary>
        /// Erreur and lmin are passed through unchanged as doubles, and the result comes back as an
        /// interface pointer rather than a copied structure.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getSegmentApproximation(double Erreur, double lmin);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getArcApproximation(double Erreur, double lmin);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getEnveloppe();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getPolygone();
    }
}
