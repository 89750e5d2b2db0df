/*
 * Declares a COM-imported rectangle coclass whose extern methods forward to the native object
 * behind the Guid. Create takes four bounds, Add and Copie work with other ELVENORect values, IsIn
 * tests an ELVENOPoint, the transforms take VARIANT data, and CreatePLine returns an EFIPLine.
 */
namespace TelvaBex
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [Guid("68C8654C-3B03-4322-A386-E47B50429E7C"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class ELVENORectClass : IEFIRect, ELVENORect
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Add([MarshalAs(UnmanagedType.Interface)] ELVENORect rect);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern ELVENORect Copie();
        /// <summary>
        /// The bounds go in the order xmin, xmax, ymin, ymax, not corner by corner. A call written
        /// as (xmin, ymin, xmax, ymax) would therefore pass ymin as xmax with no error.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Create(double xmin, double xmax, double ymin, double ymax);
        /// <summary>
        /// DispIds jump from 3 to 10 here. They are fixed identifiers used by late-bound callers,
        /// so renumbering them would send dispatch calls to the wrong member.
        /// </summary>
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool IsIn([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);
        /// <summary>
        /// Z and sens are a plain double and int; the EFIPLine result comes back as a wrapped COM
        /// interface pointer.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern EFIPLine CreatePLine(double Z, int sens);
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void TransformInverse([MarshalAs(UnmanagedType.Struct)] object XForm);
    }
}
