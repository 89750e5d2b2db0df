/*
 * Declares a COM-imported region coclass whose extern methods forward to the native object behind
 * the Guid. Four int-returning Init methods set up a region from a polyline, a collection, a
 * polyline with a tool radius and normal, or an arbitrary object. IsIn tests a point, and In and
 * Out take a polyline, a tolerance and a collection. Boolean combines two regions, and Scale,
 * Translate, MultMatrix and Transform take scalar or VARIANT arguments.
 */
namespace TelvaBex
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [Guid("3D853AF2-6F56-4E01-A81D-5CCD7CC6A668"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class ELVENORegionClass : IEFIRegion, ELVENORegion
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int Init([MarshalAs(UnmanagedType.Interface)] EFIPLine pline);
        /// <summary>
        /// Two results come back: the region returned by the method and the int written to retour.
        /// Operation is a bare int whose allowed values are set by the native code.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ELVENORegion Boolean(int Operation, [MarshalAs(UnmanagedType.Interface)] ELVENORegion region2, out int retour);
        /// <summary>
        /// col is marshalled as IDispatch, so any object can be passed at compile time. The int
        /// result is the native return value and not an HRESULT, because failure HRESULTs are
        /// raised as exceptions.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int InitCol([MarshalAs(UnmanagedType.IDispatch)] object col);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool IsIn([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);
        /// <summary>
        /// Collection is passed as an IDispatch pointer that native code can call into, and TOL
        /// passes through as a plain double.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void In([MarshalAs(UnmanagedType.Interface)] EFIPLine pline, double TOL, [MarshalAs(UnmanagedType.IDispatch)] object Collection);
        /// <summary>
        /// Normale here is a required ELVENOVecteur, unlike the optional VARIANT Normale on
        /// ELVENOPoint.AngleAuSommet.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int InitUsine([MarshalAs(UnmanagedType.Interface)] EFIPLine pline, double rayonoutil, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Normale);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void getColPoche([MarshalAs(UnmanagedType.IDispatch)] object Collection);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Out([MarshalAs(UnmanagedType.Interface)] EFIPLine pline, double TOL, [MarshalAs(UnmanagedType.IDispatch)] object Collection);
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int InitTrace([MarshalAs(UnmanagedType.IDispatch)] object objet);
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ToutOuvert();
        /// <summary>
        /// The declaration matches getColPoche except for its name and DispId, so the choice
        /// between the two depends on the kind of collection the native side expects.
        /// </summary>
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void getColPocheNET([MarshalAs(UnmanagedType.IDispatch)] object CollectionNET);
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Scale(double S);
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Translate([MarshalAs(UnmanagedType.Struct)] object T);
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);
        /// <summary>
        /// Transform and MultMatrix have identical signatures, a single VARIANT named M, and are
        /// told apart only by DispIds 15 and 14.
        /// </summary>
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Transform([MarshalAs(UnmanagedType.Struct)] object M);
    }
}
