/*
 * Declares a COM-imported roughing coclass whose extern methods forward to the native object
 * behind the Guid. Initialize takes a part mesh and a stock height map. Most other members are
 * setters, constraint adders or resets that report a bool. Compute returns a bool and hands back a
 * trajectory EFIPLine, a height map and an int status through out parameters. Only the first four
 * members carry DispIds; the rest carry none, and GetType hides the inherited object.GetType.
 */
namespace TelvaBex
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("C47A07E3-E9A3-4ECC-A136-FCBC252DF846")]
    [ComImport]
    public class ELVENORestRoughingClass : IEFIRestRoughing, ELVENORestRoughing, IEFIRoughingBase
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface)] ELVENOStaticMesh partMesh, [MarshalAs(UnmanagedType.Interface)] ELVENOHeightMap stockHeightMap);
        /// <summary>
        /// roughingPlanes is a VARIANT passed by reference. The native code may replace its
        /// contents, and the caller's variable holds the new value once the call returns.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetRoughingPlanes([MarshalAs(UnmanagedType.Struct)] ref object roughingPlanes);
        /// <summary>
        /// Three values are set in one call here, while transitionOffset can also be set on its own
        /// through SetTransitionOffset.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetRoughingOffsetParameters(double transitionOffset, double transitionTolerance, bool performSpirals);
        /// <summary>
        /// scheduling and constraint are bare ints whose allowed values are defined only by the
        /// native code.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetRoughingScanningParameters(int scheduling, int constraint);
        /// <summary>
        /// The bool result and the out status are separate channels for the outcome. trajectory and
        /// heigtMap are out interface pointers, so the caller gets them only from this call, and
        /// force is a plain bool flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Compute(bool force, [MarshalAs(UnmanagedType.Interface)] out EFIPLine trajectory, [MarshalAs(UnmanagedType.Interface)] out ELVENOHeightMap heigtMap, out int status);
        /// <summary>
        /// [In] on a by-value double changes nothing in marshalling, because the value is copied to
        /// native code either way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetToolRadius([In] double radius);
        /// <summary>
        /// upDirection and minPlanePoint are typed object and marshalled as IDispatch, so the
        /// compiler accepts any argument. The same holds for SetRoughingDirection and for the
        /// centers and direction in the constraint adders.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetUpDirection([MarshalAs(UnmanagedType.IDispatch)] object upDirection, [MarshalAs(UnmanagedType.IDispatch)] object minPlanePoint);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetRoughingDirection([MarshalAs(UnmanagedType.IDispatch)] object roughingDirection);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetPartExtraThickness(double extraThickness);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetStockOffset(double Offset);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetRoughingGridLOD(int LOD);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetMaterialRemovalRefinement(int refinement);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetWallSide(int wallSide);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetMaxErrorSampling(double maxErrorSampling);
        /// <summary>
        /// ResetConstraints, like ResetCallbacks, takes no arguments and reports a bool in the same
        /// way as the setters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ResetConstraints();
        /// <summary>
        /// Four out interface pointers form a basis: an origin point and three vectors named X, Y
        /// and Z, all assigned by the native call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool GetConstraintsBasis([MarshalAs(UnmanagedType.Interface)] out ELVENOPoint origin, [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur X, [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur Y, [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur Z);
        /// <summary>
        /// The last four parameters (contraintExtent, constraintMaxZ, constraintBoundaryBehaviour
        /// and constraintBoundaryOffset) appear in the same order in all four Add*Constraint
        /// methods, so one set of values can be reused across constraint kinds.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool AddCircleConstraint(int constraintType, [MarshalAs(UnmanagedType.IDispatch)] object circleCenter, double circleRadius, int contraintExtent, double constraintMaxZ, int constraintBoundaryBehaviour, double constraintBoundaryOffset);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool AddRectangleConstraint(int constraintType, [MarshalAs(UnmanagedType.IDispatch)] object rectangleCenter, [MarshalAs(UnmanagedType.IDispatch)] object rectangleDirection, double width, double height, int contraintExtent, double constraintMaxZ, int constraintBoundaryBehaviour, double constraintBoundaryOffset);
        /// <summary>
        /// polyline2D, like polylines2D in AddPolylinesConstraint, is a VARIANT passed by
        /// reference. In both polyline forms, a maxOvershoot double takes the place of the center
        /// and size arguments of the circle and rectangle forms.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool AddPolylineConstraint(int constraintType, [MarshalAs(UnmanagedType.Struct)] ref object polyline2D, double maxOvershoot, int contraintExtent, double constraintMaxZ, int constraintBoundaryBehaviour, double constraintBoundaryOffset);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool AddPolylinesConstraint(int constraintType, [MarshalAs(UnmanagedType.Struct)] ref object polylines2D, double maxOvershoot, int contraintExtent, double constraintMaxZ, int constraintBoundaryBehaviour, double constraintBoundaryOffset);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetTransitionOffset(double transitionOffset);
        /// <summary>
        /// callbacks is marshalled as IDispatch, so a managed object passed here reaches native
        /// code through a COM-callable wrapper.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SetCallbacks([MarshalAs(UnmanagedType.IDispatch)] object callbacks);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ResetCallbacks();
        /// <summary>
        /// This hides object.GetType, which is not virtual. A call through a
        /// ELVENORestRoughingClass reference returns this native int, but through an object
        /// reference it returns the System.Type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int GetType();
    }
}
