/*
 * Declares a COM-imported point coclass in which every method is an extern stub with no managed
 * body; the runtime forwards each call to the native object identified by the Guid.
 * ClassInterfaceType.None gives the class no interface of its own, so callers normally reach
 * members through the three interfaces it lists. Geometry members take other points, vectors or
 * VARIANT-wrapped data. The last four members take no DispId and deal in IEFIAttribut values and
 * an IEFIAttributList target.
 */
namespace TelvaBex
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// ComImport with this Guid makes `new ELVENOPointClass()` ask COM to create the native object,
    /// and that call throws if no such class is registered; FCanCreate records the coclass as
    /// creatable in the type library.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("80C89623-F287-4BD8-8B61-930C2030A031"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class ELVENOPointClass : IEFIPoint, ELVENOPoint, IEFIAttributList
    {
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime means the runtime supplies the body: arguments
        /// are marshalled to the native implementation, and a failure HRESULT from it surfaces as
        /// an exception instead of a return value.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void setPoint(double X, double Y, double Z);
        /// <summary>
        /// The result arrives as a COM interface pointer that the runtime wraps as ELVENOPoint;
        /// whether it refers to a separate native object is decided by the native side.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ELVENOPoint Copie();
        /// <summary>
        /// objet is typed object and marshalled as IDispatch, so the compiler accepts any argument
        /// here, whereas Distance2D accepts only an ELVENOPoint.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double Distance([MarshalAs(UnmanagedType.IDispatch)] object objet);
        /// <summary>
        /// Normale is optional: a C# caller that leaves it out passes the boxed int 0, marshalled
        /// as a VARIANT, in place of a vector.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double AngleAuSommet([MarshalAs(UnmanagedType.Interface)] ELVENOPoint PD, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PF, [MarshalAs(UnmanagedType.Struct), In, Optional, DefaultParameterValue(0)] object Normale);
        /// <summary>
        /// PAxe follows the same optional pattern as Normale, and alpha passes through as a plain
        /// double whose unit this declaration does not fix.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Rotate([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Axe, double alpha, [MarshalAs(UnmanagedType.Struct), In, Optional, DefaultParameterValue(0)] object PAxe);
        /// <summary>
        /// M, like T in Translate and XForm in Transform, travels as a VARIANT, so its expected
        /// layout is set only by the native implementation.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void FacteurEchelle(double S);
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Translate([MarshalAs(UnmanagedType.Struct)] object T);
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Polar([MarshalAs(UnmanagedType.Interface)] ELVENOPoint PC, double angle, double rayon);
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double AngleOX([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P2);
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern double Distance2D([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);
        /// <summary>
        /// DispIds switch to hex from here on: 0x10 to 0x13 are 16 to 19, so together with 20 and
        /// 0x15 to 0x17 the identifiers run without a gap from 4 to 23.
        /// </summary>
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void InitFromVariant([MarshalAs(UnmanagedType.Struct)] object V, int startindex);
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AddVecteur([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur V);
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AddAlphaVecteur(double alpha, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur V);
        /// <summary>
        /// The returned VARIANT is converted to a managed object, so callers must cast it to
        /// whatever type it actually holds.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object ToVariant();
        /// <summary>
        /// Unlike Transform, XForm here is a ref double: native code receives a pointer to the
        /// caller's double and can write through it, and any change is visible to the caller after
        /// the call.
        /// </summary>
        [DispId(20), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ITransform(ref double XForm);
        [DispId(0x15), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void TransformInverse([MarshalAs(UnmanagedType.Struct)] object XForm);
        [DispId(0x16), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ITransformInverse(ref double XForm);
        [DispId(0x17), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Mirror([MarshalAs(UnmanagedType.Struct)] object plane);
        
        /// <summary>
        /// Set, Get, Remove and CopieVers carry no DispId; Get and Remove select an attribute by an
        /// int ID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Set([MarshalAs(UnmanagedType.Interface)] IEFIAttribut Attribut);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern IEFIAttribut Get(int ID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Remove(int ID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void CopieVers([MarshalAs(UnmanagedType.Interface)] IEFIAttributList AttlDest);
    }
}
