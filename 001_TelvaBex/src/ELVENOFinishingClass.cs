/*
 * Declares a managed front for a native COM object, and every member forwards straight across the
 * interop boundary with no managed logic in between. The class holds no fields, so any
 * configuration a caller applies lives only in the native object, and the wrapper can neither
 * enforce an order of calls nor check the arguments. Data crosses in a few shapes: plain ints,
 * doubles and bools by value; COM interface pointers; IDispatch objects for points and vectors;
 * and VARIANTs passed in, by reference or out, which carry arrays and other composite values. The
 * members carry DispIds 1 to 94 in declaration order. All but Initialize and Dispose report
 * through a bool return, and many also fill an out int status whose codes are defined natively.
 */
namespace TelvaBex
{
    /// <summary>
    /// Runtime-callable wrapper for a COM class. The Guid is the CLSID, so `new
    /// ELVENOFinishingClass()` asks COM to create the native object, and it fails if that class is
    /// not registered. ClassInterfaceType.None means no class interface is generated, so callers
    /// reach the members only through the implemented interfaces. Every member below is an extern
    /// stub that the runtime forwards to the native object. Parameter order, types and MarshalAs
    /// attributes must match the native type library exactly, because a mismatch is not caught at
    /// compile time and corrupts the call at run time.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("6D465A56-A7CD-4B1C-AE46-12A1076A58DB")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class ELVENOFinishingClass : IEFIFinishing, ELVENOFinishing
    {
        /// <summary>
        /// Passes the mesh as a raw COM interface pointer because of UnmanagedType.Interface, so
        /// the argument must be something the runtime can expose as ELVENOStaticMesh, and null
        /// crosses as a null pointer. The method returns void, so a native failure can only surface
        /// as an exception raised from a failing HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1)]
        public virtual extern void Initialize([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOStaticMesh partMesh);
        
        /// <summary>
        /// This is an ordinary native method call at DispId 2. It does not by itself release the
        /// runtime-callable wrapper's COM reference. That reference is dropped by
        /// Marshal.ReleaseComObject or when the wrapper is collected.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2)]
        public virtual extern void Dispose();
        
        /// <summary>
        /// All three out parameters are written by the native side. The trajectory arrives as an
        /// EFIPLine interface pointer wrapped in its own runtime-callable wrapper. Collisions
        /// arrives as a VARIANT unpacked into whatever managed type it holds, where a SAFEARRAY
        /// becomes a managed array. Status arrives as an int. The bool result and status are
        /// separate channels, so testing only the return value discards the status detail.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3)]
        public virtual extern bool Compute(bool force, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] out EFIPLine trajectory, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object collisions, out int status);
        
        /// <summary>
        /// slicingPlanesPoints is a VARIANT passed by reference, so the native side can read it and
        /// also replace it, and the caller's variable may hold a different object after the call.
        /// The other nine inputs are scalars whose valid ranges and code values are judged
        /// natively. The outcome comes back through the bool result and status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(4)]
        public virtual extern bool SetMeshSlicingParameters(int upDirection, int slicingDirection, double customAngle_degree, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object slicingPlanesPoints, int precision, int customPrecisionPower, int normalType, bool convertOutlines, double continuousOutlinesSamplingError, out int status);
        
        /// <summary>
        /// The four angle limits are named in radians, unlike the _degree parameters elsewhere in
        /// this class. A caller holding 90 degrees passes 90 × π / 180 ≈ 1.5708. There is no status
        /// out parameter, so the bool result is the only success signal.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(5)]
        public virtual extern bool SetPostProcessingAngles(bool continuousHeadB, double minBAngle_radian, double maxBAngle_radian, bool continuousHeadC, double minCAngle_radian, double maxCAngle_radian);
        
        /// <summary>
        /// The polyline travels as a by-reference VARIANT. The plane origin and the two axis
        /// vectors are marshaled as IDispatch pointers, so each must be an object COM can expose
        /// through IDispatch rather than a plain managed struct or array.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(6)]
        public virtual extern bool AddPolyline2DExtrudeConstraint(int constraintType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object polyline2D, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object planeOrigin, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object planeDirectionX, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object planeDirectionY, out int status);
        
        /// <summary>
        /// Uses the same parameter layout as the single-polyline form at DispId 6, but the
        /// by-reference VARIANT carries the polylines2D collection instead of one polyline. The
        /// native side may replace that VARIANT during the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(7)]
        public virtual extern bool AddPolylines2DHierarchyExtrudeConstraint(int constraintType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object polylines2D, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object planeOrigin, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object planeDirectionX, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object planeDirectionY, out int status);
        
        /// <summary>
        /// Unlike the polyline forms, this and the rectangle form take no status out parameter, so
        /// a rejected argument shows only as a false return. The center and extrusion direction are
        /// IDispatch objects, while the radius is a plain double.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(8)]
        public virtual extern bool AddCircleExtrudeConstraint(int constraintType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object circleCenter, double circleRadius, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object extrudeDirection);
        
        /// <summary>
        /// rectAngle_degree is in degrees, whereas the B and C limits at DispId 5 take radians, so
        /// 30 is passed here as 30 and not as 0.5236. The width direction is a separate IDispatch
        /// vector from the extrusion direction.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(9)]
        public virtual extern bool AddRectangleExtrudeConstraint(int constraintType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object rectCenter, double rectWidth, double rectHeight, double rectAngle_degree, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object extrudeDirection, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object widthDirection);
        
        /// <summary>
        /// Takes no arguments and reports only through its bool. Whatever it clears is native
        /// state, and the wrapper keeps no copy to check against afterward.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(10)]
        public virtual extern bool ResetConstraints();
        
        /// <summary>
        /// Returns the planes through an out VARIANT rather than a by-reference one, so whatever
        /// the caller's variable held beforehand is not sent in. That out VARIANT is marshaled the
        /// same way as the slicingPlanesPoints argument of SetMeshSlicingParameters.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(11)]
        public virtual extern bool GetSlicingPlanesUniform(int upDirection, int slicingDirection, double customAngleDegree, double offsetStart, double offsetEnd, double stepSize, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object outSlicingPlanesPoints);
        
        /// <summary>
        /// Differs from the uniform form at DispId 11 only in taking stepSizeMin and stepSizeMax
        /// instead of a single stepSize. The planes come back through an out VARIANT in the same
        /// way.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(12)]
        public virtual extern bool GetSlicingPlanesAdaptive(int upDirection, int slicingDirection, double customAngleDegree, double offsetStart, double offsetEnd, double stepSizeMin, double stepSizeMax, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object outSlicingPlanesPoints);
        
        /// <summary>
        /// The stub passes the double through unchanged, so any range check on the radius happens
        /// natively and is reported through the bool result and status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(13)]
        public virtual extern bool SetToolRadius(double toolradius, out int status);
        
        /// <summary>
        /// Pairs with ResetExtraThickness at DispId 15, which takes no arguments and reports only
        /// through its bool result.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(14)]
        public virtual extern bool SetExtraThickness(double extraThickness, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(15)]
        public virtual extern bool ResetExtraThickness();
        
        /// <summary>
        /// This member and the next two come in three shapes. This one takes one id with one
        /// thickness. The next takes a VARIANT of ids sharing one thickness. The third takes two
        /// VARIANTs, one of ids and one of thicknesses. The plural forms need the ids packed into a
        /// VARIANT, such as a managed array, rather than passed as separate ints.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(16)]
        public virtual extern bool SetSurfaceProtectionThickness(int surfaceId, double protectionThickness, out int status);
        
        /// <summary>
        /// surfacesIds is passed by reference, so the native side may replace the caller's VARIANT
        /// during the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(17)]
        public virtual extern bool SetSurfacesProtectionThickness([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object surfacesIds, double protectionThickness, out int status);
        
        /// <summary>
        /// Both collections travel as by-reference VARIANTs. The wrapper does not compare their
        /// lengths, so mismatched inputs reach the native side exactly as given.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(18)]
        public virtual extern bool SetSurfacesProtectionThicknesses([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object surfacesIds, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object protectionThicknesses, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(19)]
        public virtual extern bool ResetSurfacesProtectionThickness();
        
        /// <summary>
        /// Follows the same single, shared and per-id shapes as the protection-thickness group at
        /// DispIds 16 to 18, with int strategy codes in place of double thicknesses.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(20)]
        public virtual extern bool SetSurfaceMillingStrategy(int surfaceId, int surfaceMillingStrategy, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(21)]
        public virtual extern bool SetSurfacesMillingStrategy([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object surfaceIds, int surfaceMillingStrategy, out int status);
        
        /// <summary>
        /// Both VARIANTs are passed by reference and neither is inspected in managed code. Pairing
        /// ids with strategies is left entirely to the native side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(22)]
        public virtual extern bool SetSurfacesMillingStrategies([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object surfaceIds, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object surfacesMillingStrategies, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(23)]
        public virtual extern bool ResetSurfacesMillingStrategy();
        
        /// <summary>
        /// Takes one strategy code for the part as a whole rather than per surface. Any precedence
        /// between this and the per-surface members above is resolved natively.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(24)]
        public virtual extern bool SetPartMillingStrategy(int partMillingStrategy, out int status);
        
        /// <summary>
        /// Neither this member nor SetMeshSlicingBoxRelative takes arguments, so the two differ
        /// only by DispId 25 versus 26. Calling the wrong one is not caught at compile time.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(25)]
        public virtual extern bool SetMeshSlicingBoxAbsolute();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(26)]
        public virtual extern bool SetMeshSlicingBoxRelative();
        
        /// <summary>
        /// boxFace is an int code and coordinate is a double, and the result comes back through the
        /// bool and status. GetMeshSlicingBox at DispId 73 returns the box's bounds and enabled
        /// faces as VARIANTs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(27)]
        public virtual extern bool SetMeshSlicingBoxCoordinate(int boxFace, double coordinate, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(28)]
        public virtual extern bool ResetMeshSlicingBox();
        
        /// <summary>
        /// Takes a single int code. Its meaning and valid values are defined natively, and a
        /// rejected code comes back through status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(29)]
        public virtual extern bool SetSchedulingType(int schedulingType, out int status);
        
        /// <summary>
        /// Enable and Disable are separate calls that take the same transitionType code, rather
        /// than one call carrying a bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(30)]
        public virtual extern bool EnableTransition(int transitionType, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(31)]
        public virtual extern bool DisableTransition(int transitionType, out int status);
        
        /// <summary>
        /// One of the few transition setters with no status out parameter, so only the bool result
        /// reports failure.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(32)]
        public virtual extern bool SetVolumicConstraintTransitionDefinition(int transitionDefinition);
        
        /// <summary>
        /// Sets one transition type's priority and reports through status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(33)]
        public virtual extern bool SetTransitionPriority(int transitionType, int transitionPriority, out int status);
        
        /// <summary>
        /// Sets all three priorities in one call, with transition type codes as arguments and no
        /// status. A code passed in the wrong position is accepted by the compiler because all
        /// three are ints.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(34)]
        public virtual extern bool SetTransitionPriorities(int highPriorityTransitionType, int mediumPriorityTransitionType, int lowPriorityTransitionType);
        
        /// <summary>
        /// The members from SetTransitionUp through SetTransitionUpToZSecurityPlane share the
        /// (transitionType, out status) shape, and only the plane form adds arguments. Because each
        /// takes a bare int code, a code meant for a different parameter compiles without
        /// complaint.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(35)]
        public virtual extern bool SetTransitionUp(int transitionType, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(36)]
        public virtual extern bool SetTransitionRamp(int transitionType, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(37)]
        public virtual extern bool SetTransitionConstrained(int transitionType, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(38)]
        public virtual extern bool SetTransitionStraight(int transitionType, out int status);
        
        /// <summary>
        /// planePoint and planeNormal cross as IDispatch objects rather than doubles, so the caller
        /// must supply COM-visible objects for both.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(39)]
        public virtual extern bool SetTransitionUpToPlane(int transitionType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object planePoint, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object planeNormal, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(40)]
        public virtual extern bool SetTransitionUpToZSecurityPlane(int transitionType, out int status);
        
        /// <summary>
        /// Clearance toggling mirrors EnableTransition and DisableTransition: the same code is
        /// passed to separate Enable and Disable calls, each with a status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(41)]
        public virtual extern bool EnableTransitionClearance(int transitionType, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(42)]
        public virtual extern bool DisableTransitionClearance(int transitionType, out int status);
        
        /// <summary>
        /// upStickAngle_degree is in degrees. None of the cleaning setters has a status out
        /// parameter, so the bool result is their only feedback.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(43)]
        public virtual extern bool SetCleaningUpStick(double upStickAngle_degree);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(44)]
        public virtual extern bool SetCleaningMaxAngle(double maxAngle_degree);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(45)]
        public virtual extern bool SetCleaningMaxDistance(double maxDistance);
        
        /// <summary>
        /// Takes no arguments, so whatever it applies is drawn from settings already held by the
        /// native object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(46)]
        public virtual extern bool ApplyCleaningToTransitions();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(47)]
        public virtual extern bool ResetCleaning();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(48)]
        public virtual extern bool EnableCollision();
        
        /// <summary>
        /// Both collision setters take ratios rather than absolute lengths. Any conversion to a
        /// length happens natively, and rejections come back through status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(49)]
        public virtual extern bool SetCollisionToleranceRatio(double toleranceRatio, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(50)]
        public virtual extern bool SetCollisionMaxDistanceRatio(double maxDistanceRatio, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(51)]
        public virtual extern bool ResetCollision();
        
        /// <summary>
        /// Each SetToolDirection member selects a tool-direction mode. Fixed, AwayFromPoint,
        /// TowardPoint and DirectionTilt take IDispatch vectors or points. Decomposed, MovementTilt
        /// and MultiMovementTilt take degree values. The rest take nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(52)]
        public virtual extern bool SetToolDirection3X();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(53)]
        public virtual extern bool SetToolDirection5XNormal();
        
        /// <summary>
        /// The direction must be an object exposable through IDispatch. A managed array or a struct
        /// does not satisfy that marshaling.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(54)]
        public virtual extern bool SetToolDirection5XFixed([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Direction, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(55)]
        public virtual extern bool SetToolDirection5XAwayFromPoint([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Point, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(56)]
        public virtual extern bool SetToolDirection5XTowardPoint([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Point, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(57)]
        public virtual extern bool SetToolDirection5XSlicePlane();
        
        /// <summary>
        /// angle_degree is in degrees, and blending is a plain double whose valid range is checked,
        /// if at all, on the native side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(58)]
        public virtual extern bool SetToolDirection5XDecomposed(double angle_degree, double blending);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(59)]
        public virtual extern bool SetToolDirection5XMovementTilt(double angle_degree);
        
        /// <summary>
        /// Takes two separate degree angles, one along and one opposite. Neither is converted here,
        /// so both must already be in degrees.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(60)]
        public virtual extern bool SetToolDirection5XMultiMovementTilt(double alongAngle_degree, double oppositeAngle_degree);
        
        /// <summary>
        /// Mixes an IDispatch direction with a degree angle and a ratio. It is the only tilt form
        /// that has a status out parameter.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(61)]
        public virtual extern bool SetToolDirection5XDirectionTilt([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Direction, double angle_degree, double ratio, out int status);
        
        /// <summary>
        /// The limit is in degrees. Reset5XAngleLimitUp at DispId 63 takes no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(62)]
        public virtual extern bool Set5XAngleLimitUp(double angleLimit_degree);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(63)]
        public virtual extern bool Reset5XAngleLimitUp();
        
        /// <summary>
        /// Unlike the Up form, this takes an IDispatch direction and returns a status.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(64)]
        public virtual extern bool Set5XAngleLimitCustom([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Direction, double angleLimit_degree, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(65)]
        public virtual extern bool Reset5XAngleLimitCustom();
        
        /// <summary>
        /// The smoothing group toggles with Enable and Disable, supplies distanceRatio and
        /// angularRate through the status-returning setter, and clears with the argument-free
        /// Reset.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(66)]
        public virtual extern bool EnableToolDirectionSmoothing();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(67)]
        public virtual extern bool DisableToolDirectionSmoothing();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(68)]
        public virtual extern bool SetToolDirectionSmoothing(double distanceRatio, double angularRate, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(69)]
        public virtual extern bool ResetToolDirectionSmoothing();
        
        /// <summary>
        /// Both precisions come back as out doubles that the runtime writes after the native call
        /// returns. This query has no status code, only the bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(70)]
        public virtual extern bool GetPrecision(out double mainGridPrecision, out double subGridPrecision);
        
        /// <summary>
        /// EnableUndercuts and DisableUndercuts take no arguments, so the bool result is the only
        /// feedback.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(71)]
        public virtual extern bool EnableUndercuts();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(72)]
        public virtual extern bool DisableUndercuts();
        
        /// <summary>
        /// Returns seven out VARIANTs, each unpacked into the managed type it holds, where a
        /// SAFEARRAY becomes a managed array. Callers therefore cast every object after the call,
        /// and no status is returned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(73)]
        public virtual extern bool GetMeshSlicingBox([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object boxOrigin, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object boxDirection_x, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object boxDirection_y, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object boxDirection_z, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object boxMin, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object boxMax, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] out object boxFacesEnabled);
        
        /// <summary>
        /// The argument is marshaled as an IDispatch pointer, so a managed object passed here must
        /// be COM-visible. While the native side holds that reference, the object's COM-callable
        /// wrapper keeps it alive. ResetCallbacks at DispId 75 takes no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(74)]
        public virtual extern bool SetCallbacks([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object callbacks);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(75)]
        public virtual extern bool ResetCallbacks();
        
        /// <summary>
        /// minTransitionLength is a plain double. ResetSmallTransitionsRemoval at DispId 77 takes
        /// no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(76)]
        public virtual extern bool SetSmallTransitionsRemoval(double minTransitionLength);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(77)]
        public virtual extern bool ResetSmallTransitionsRemoval();
        
        /// <summary>
        /// Takes a transition type code and an offset and returns a status, unlike the
        /// argument-free Z security toggles that follow.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(78)]
        public virtual extern bool SetTransitionOffset(int transitionType, double Offset, out int status);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(79)]
        public virtual extern bool EnableZSecurityTransition();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(80)]
        public virtual extern bool DisableZSecurityTransition();
        
        /// <summary>
        /// Lead-in and lead-out are toggled by four argument-free members, each reporting only
        /// through its bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(81)]
        public virtual extern bool EnableLeadIn();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(82)]
        public virtual extern bool DisableLeadIn();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(83)]
        public virtual extern bool EnableLeadOut();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(84)]
        public virtual extern bool DisableLeadOut();
        
        /// <summary>
        /// approachZ and securityZ are plain doubles with no status out parameter, so only the bool
        /// result shows whether they were accepted.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(85)]
        public virtual extern bool SetApproachZ([System.Runtime.InteropServices.In] double approachZ);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(86)]
        public virtual extern bool SetSecurityZ([System.Runtime.InteropServices.In] double securityZ);
        
        /// <summary>
        /// The lead-in and lead-out milling-speed members take no arguments and come in Set and
        /// Reset pairs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(87)]
        public virtual extern bool SetMillingSpeedLeadIn();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(88)]
        public virtual extern bool ResetMillingSpeedLeadIn();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(89)]
        public virtual extern bool SetMillingSpeedLeadOut();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(90)]
        public virtual extern bool ResetMillingSpeedLeadOut();
        
        /// <summary>
        /// Both tolerances are in degrees, so a half-degree tolerance is passed as 0.5 and not as
        /// 0.0087 radians.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(91)]
        public virtual extern bool SetKinematicsPrecisions(double singularAngle_degree, double angleTolerance_degree);
        
        /// <summary>
        /// bool parameters on COM interop methods marshal as VARIANT_BOOL by default, where true
        /// crosses as -1 and false as 0. The native signature must expect that representation for
        /// all three flags.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(92)]
        public virtual extern bool SetKinematicsOptions(bool favorReindexingOnTransitions, bool performLinearInterpolationReindexing, bool performReindexingAtMiddle);
        
        /// <summary>
        /// The limit is in radians, like the B and C limits at DispId 5, so a 360-degree limit
        /// passes as 2π ≈ 6.2832.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(93)]
        public virtual extern bool SetCAngleWideRangeLimit(double wideRangeCAngle_radian);
        
        /// <summary>
        /// Takes an int code with a status, like the other code-taking setters. At DispId 94 it is
        /// the last member in the sequence.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(94)]
        public virtual extern bool SetEncodingPoint(int encodingPoint, out int status);
    }
}
