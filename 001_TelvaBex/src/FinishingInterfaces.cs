/*
 * Declares two COM interfaces through which managed code drives a native finishing computation on
 * a part mesh. IEFIFinishing receives the mesh through Initialize, takes many settings (slicing,
 * surface protection and milling strategies, transitions, cleaning, collision, tool direction,
 * kinematics, lead-in and lead-out), and returns a trajectory and collision data from Compute.
 * Every IEFIFinishing method except Initialize and Dispose returns a bool, and many also return an
 * out int status, so callers need to check both. Arrays and geometric values cross as VARIANT or
 * IDispatch objects rather than typed parameters, so wrong shapes only show up at run time.
 * IEFIFinishingCallbacks declares the progress and stop members of a callback object.
 */
namespace TelvaBex;

using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

/// <summary>
/// The Guid has to equal the native interface identifier, or casting a COM object to this type
/// fails. Because the interface is imported as dual, early-bound calls use the vtable slot given by
/// each member's position after the IDispatch methods, so members must not be reordered, inserted
/// or removed even though each one also carries a DispId. A failing HRESULT from any member is
/// thrown as an exception, separate from the bool result.
/// </summary>
[ComImport]
[Guid("25385449-9516-424F-BC76-FA91CADCFFDA")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
[SuppressMessage("Design", "CC0039:Cast Properly", Justification = "Dassault Interop")]
[SuppressMessage("Style", "IDE1006:Naming Styles", Justification = "Dassault Interop")]
[SuppressMessage("Style", "IDE0079:Remove unnecessary suppression", Justification = "Interop")]
public interface IEFIFinishing
{
    /// <summary>
    /// The mesh is passed as an interface pointer and nothing is returned, so a failure here can
    /// only surface as an exception.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1)]
    void Initialize([MarshalAs(UnmanagedType.Interface)] ELVENOStaticMesh partMesh);

    /// <summary>
    /// This is an ordinary dispatch method. The interface does not derive from IDisposable, so a
    /// using statement will not accept it and the call must be made explicitly.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(2)]
    void Dispose();

    /// <summary>
    /// Results come back only through the out parameters. The trajectory arrives as an interface
    /// pointer, collisions as a VARIANT the caller has to unpack by casting, and status as a plain
    /// code alongside the bool.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(3)]
    bool Compute(bool force, [MarshalAs(UnmanagedType.Interface)] out EFIPLine trajectory, [MarshalAs(UnmanagedType.Struct)] out object collisions, out int status);

    /// <summary>
    /// slicingPlanesPoints is marshaled by reference as a VARIANT, so the callee may replace it and
    /// the caller's variable can hold a different object after the call. The direction, precision
    /// and normal selectors are plain ints whose valid values are defined by the native side, not
    /// here.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(4)]
    bool SetMeshSlicingParameters(int upDirection, int slicingDirection, double customAngle_degree, [MarshalAs(UnmanagedType.Struct)] ref object slicingPlanesPoints, int precision, int customPrecisionPower, int normalType, bool convertOutlines, double continuousOutlinesSamplingError, out int status);

    /// <summary>
    /// The parameter names mark these limits as radians, while most other angle parameters in this
    /// interface are named as degrees. The declaration performs no conversion, so passing degrees
    /// here passes the wrong number unchanged.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(5)]
    bool SetPostProcessingAngles(bool continuousHeadB, double minBAngle_radian, double maxBAngle_radian, bool continuousHeadC, double minCAngle_radian, double maxCAngle_radian);

    /// <summary>
    /// The polyline travels by reference as a VARIANT. The plane origin and its two directions must
    /// be objects that can be exposed as IDispatch, not bare numbers or arrays.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(6)]
    bool AddPolyline2DExtrudeConstraint(int constraintType, [MarshalAs(UnmanagedType.Struct)] ref object polyline2D, [MarshalAs(UnmanagedType.IDispatch)] object planeOrigin, [MarshalAs(UnmanagedType.IDispatch)] object planeDirectionX, [MarshalAs(UnmanagedType.IDispatch)] object planeDirectionY, out int status);

    /// <summary>
    /// Marshaled the same way as the single-polyline form, except that the VARIANT carries several
    /// polylines in one argument.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(7)]
    bool AddPolylines2DHierarchyExtrudeConstraint(int constraintType, [MarshalAs(UnmanagedType.Struct)] ref object polylines2D, [MarshalAs(UnmanagedType.IDispatch)] object planeOrigin, [MarshalAs(UnmanagedType.IDispatch)] object planeDirectionX, [MarshalAs(UnmanagedType.IDispatch)] object planeDirectionY, out int status);

    /// <summary>
    /// Unlike the polyline constraints, this method has no status output, so a rejected circle is
    /// reported only by the bool.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(8)]
    bool AddCircleExtrudeConstraint(int constraintType, [MarshalAs(UnmanagedType.IDispatch)] object circleCenter, double circleRadius, [MarshalAs(UnmanagedType.IDispatch)] object extrudeDirection);

    /// <summary>
    /// rectAngle_degree is named in degrees. The centre and both directions are IDispatch objects,
    /// and there is no status output.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(9)]
    bool AddRectangleExtrudeConstraint(int constraintType, [MarshalAs(UnmanagedType.IDispatch)] object rectCenter, double rectWidth, double rectHeight, double rectAngle_degree, [MarshalAs(UnmanagedType.IDispatch)] object extrudeDirection, [MarshalAs(UnmanagedType.IDispatch)] object widthDirection);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(10)]
    bool ResetConstraints();

    /// <summary>
    /// The planes come back in a VARIANT created by the callee, and its element type is not
    /// declared here, so callers cast it at run time.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(11)]
    bool GetSlicingPlanesUniform(int upDirection, int slicingDirection, double customAngleDegree, double offsetStart, double offsetEnd, double stepSize, [MarshalAs(UnmanagedType.Struct)] out object outSlicingPlanesPoints);

    /// <summary>
    /// Same output form as the uniform version, but with a minimum and maximum step instead of one
    /// step size.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(12)]
    bool GetSlicingPlanesAdaptive(int upDirection, int slicingDirection, double customAngleDegree, double offsetStart, double offsetEnd, double stepSizeMin, double stepSizeMax, [MarshalAs(UnmanagedType.Struct)] out object outSlicingPlanesPoints);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(13)]
    bool SetToolRadius(double toolradius, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(14)]
    bool SetExtraThickness(double extraThickness, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(15)]
    bool ResetExtraThickness();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(16)]
    bool SetSurfaceProtectionThickness(int surfaceId, double protectionThickness, out int status);

    /// <summary>
    /// All listed surfaces receive one thickness. The ids are passed by reference as a VARIANT that
    /// the callee may replace.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(17)]
    bool SetSurfacesProtectionThickness([MarshalAs(UnmanagedType.Struct)] ref object surfacesIds, double protectionThickness, out int status);

    /// <summary>
    /// Ids and thicknesses are separate VARIANTs. Nothing in the declaration ties their lengths
    /// together, so keeping them aligned is up to the caller.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(18)]
    bool SetSurfacesProtectionThicknesses([MarshalAs(UnmanagedType.Struct)] ref object surfacesIds, [MarshalAs(UnmanagedType.Struct)] ref object protectionThicknesses, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(19)]
    bool ResetSurfacesProtectionThickness();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(20)]
    bool SetSurfaceMillingStrategy(int surfaceId, int surfaceMillingStrategy, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(21)]
    bool SetSurfacesMillingStrategy([MarshalAs(UnmanagedType.Struct)] ref object surfaceIds, int surfaceMillingStrategy, out int status);

    /// <summary>
    /// Ids and strategies are separate by-reference VARIANTs, and the declaration does not check
    /// that their lengths match.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(22)]
    bool SetSurfacesMillingStrategies([MarshalAs(UnmanagedType.Struct)] ref object surfaceIds, [MarshalAs(UnmanagedType.Struct)] ref object surfacesMillingStrategies, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(23)]
    bool ResetSurfacesMillingStrategy();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(24)]
    bool SetPartMillingStrategy(int partMillingStrategy, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(25)]
    bool SetMeshSlicingBoxAbsolute();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(26)]
    bool SetMeshSlicingBoxRelative();

    /// <summary>
    /// boxFace is a plain int index chosen by the native side. Any value outside its accepted set
    /// is reported through status and the bool.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(27)]
    bool SetMeshSlicingBoxCoordinate(int boxFace, double coordinate, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(28)]
    bool ResetMeshSlicingBox();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(29)]
    bool SetSchedulingType(int schedulingType, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(30)]
    bool EnableTransition(int transitionType, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(31)]
    bool DisableTransition(int transitionType, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(32)]
    bool SetVolumicConstraintTransitionDefinition(int transitionDefinition);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(33)]
    bool SetTransitionPriority(int transitionType, int transitionPriority, out int status);

    /// <summary>
    /// Takes three transition type codes in priority order and has no status output.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(34)]
    bool SetTransitionPriorities(int highPriorityTransitionType, int mediumPriorityTransitionType, int lowPriorityTransitionType);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(35)]
    bool SetTransitionUp(int transitionType, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(36)]
    bool SetTransitionRamp(int transitionType, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(37)]
    bool SetTransitionConstrained(int transitionType, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(38)]
    bool SetTransitionStraight(int transitionType, out int status);

    /// <summary>
    /// The plane is given as a point and a normal, both passed as IDispatch objects.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(39)]
    bool SetTransitionUpToPlane(int transitionType, [MarshalAs(UnmanagedType.IDispatch)] object planePoint, [MarshalAs(UnmanagedType.IDispatch)] object planeNormal, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(40)]
    bool SetTransitionUpToZSecurityPlane(int transitionType, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(41)]
    bool EnableTransitionClearance(int transitionType, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(42)]
    bool DisableTransitionClearance(int transitionType, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(43)]
    bool SetCleaningUpStick(double upStickAngle_degree);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(44)]
    bool SetCleaningMaxAngle(double maxAngle_degree);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(45)]
    bool SetCleaningMaxDistance(double maxDistance);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(46)]
    bool ApplyCleaningToTransitions();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(47)]
    bool ResetCleaning();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(48)]
    bool EnableCollision();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(49)]
    bool SetCollisionToleranceRatio(double toleranceRatio, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(50)]
    bool SetCollisionMaxDistanceRatio(double maxDistanceRatio, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(51)]
    bool ResetCollision();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(52)]
    bool SetToolDirection3X();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(53)]
    bool SetToolDirection5XNormal();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(54)]
    bool SetToolDirection5XFixed([MarshalAs(UnmanagedType.IDispatch)] object Direction, out int status);

    /// <summary>
    /// Point is an IDispatch object. The toward-point variant below takes the same argument form.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(55)]
    bool SetToolDirection5XAwayFromPoint([MarshalAs(UnmanagedType.IDispatch)] object Point, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(56)]
    bool SetToolDirection5XTowardPoint([MarshalAs(UnmanagedType.IDispatch)] object Point, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(57)]
    bool SetToolDirection5XSlicePlane();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(58)]
    bool SetToolDirection5XDecomposed(double angle_degree, double blending);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(59)]
    bool SetToolDirection5XMovementTilt(double angle_degree);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(60)]
    bool SetToolDirection5XMultiMovementTilt(double alongAngle_degree, double oppositeAngle_degree);

    /// <summary>
    /// Combines an IDispatch direction with a degree angle and a ratio, and returns a status code.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(61)]
    bool SetToolDirection5XDirectionTilt([MarshalAs(UnmanagedType.IDispatch)] object Direction, double angle_degree, double ratio, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(62)]
    bool Set5XAngleLimitUp(double angleLimit_degree);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(63)]
    bool Reset5XAngleLimitUp();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(64)]
    bool Set5XAngleLimitCustom([MarshalAs(UnmanagedType.IDispatch)] object Direction, double angleLimit_degree, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(65)]
    bool Reset5XAngleLimitCustom();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(66)]
    bool EnableToolDirectionSmoothing();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(67)]
    bool DisableToolDirectionSmoothing();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(68)]
    bool SetToolDirectionSmoothing(double distanceRatio, double angularRate, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(69)]
    bool ResetToolDirectionSmoothing();

    /// <summary>
    /// Both precisions are returned as out doubles. The declaration does not say what they hold
    /// when the call returns false.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(70)]
    bool GetPrecision(out double mainGridPrecision, out double subGridPrecision);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(71)]
    bool EnableUndercuts();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(72)]
    bool DisableUndercuts();

    /// <summary>
    /// Seven separate VARIANT outputs describe the box, each of which has to be cast by the caller.
    /// The origin, three axes and min/max come back alongside the per-face enabled flags.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(73)]
    bool GetMeshSlicingBox([MarshalAs(UnmanagedType.Struct)] out object boxOrigin, [MarshalAs(UnmanagedType.Struct)] out object boxDirection_x, [MarshalAs(UnmanagedType.Struct)] out object boxDirection_y, [MarshalAs(UnmanagedType.Struct)] out object boxDirection_z, [MarshalAs(UnmanagedType.Struct)] out object boxMin, [MarshalAs(UnmanagedType.Struct)] out object boxMax, [MarshalAs(UnmanagedType.Struct)] out object boxFacesEnabled);

    /// <summary>
    /// The callback object is marshaled as IDispatch, so it must be COM-visible for the native side
    /// to reach its members by DispId.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(74)]
    bool SetCallbacks([MarshalAs(UnmanagedType.IDispatch)] object callbacks);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(75)]
    bool ResetCallbacks();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(76)]
    bool SetSmallTransitionsRemoval(double minTransitionLength);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(77)]
    bool ResetSmallTransitionsRemoval();

    /// <summary>
    /// Offset is a double applied per transition type, and the result is checked through status as
    /// well as the bool.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(78)]
    bool SetTransitionOffset(int transitionType, double Offset, out int status);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(79)]
    bool EnableZSecurityTransition();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(80)]
    bool DisableZSecurityTransition();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(81)]
    bool EnableLeadIn();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(82)]
    bool DisableLeadIn();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(83)]
    bool EnableLeadOut();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(84)]
    bool DisableLeadOut();

    /// <summary>
    /// [In] on a by-value double matches the default direction and changes nothing in how the value
    /// is marshaled.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(85)]
    bool SetApproachZ([In] double approachZ);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(86)]
    bool SetSecurityZ([In] double securityZ);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(87)]
    bool SetMillingSpeedLeadIn();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(88)]
    bool ResetMillingSpeedLeadIn();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(89)]
    bool SetMillingSpeedLeadOut();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(90)]
    bool ResetMillingSpeedLeadOut();

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(91)]
    bool SetKinematicsPrecisions(double singularAngle_degree, double angleTolerance_degree);

    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(92)]
    bool SetKinematicsOptions(bool favorReindexingOnTransitions, bool performLinearInterpolationReindexing, bool performReindexingAtMiddle);

    /// <summary>
    /// The name gives this limit in radians, unlike the degree-named kinematics precisions above
    /// it.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(93)]
    bool SetCAngleWideRangeLimit(double wideRangeCAngle_radian);

    /// <summary>
    /// encodingPoint is a plain int code, and invalid values are reported through status.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(94)]
    bool SetEncodingPoint(int encodingPoint, out int status);
}

/// <summary>
/// This interface has its own Guid and the same dual layout, so its member order is fixed for the
/// same vtable reason as IEFIFinishing's.
/// </summary>
[ComImport]
[Guid("C4870660-0E95-4A85-8E60-F9285430A8C2")]
[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
[SuppressMessage("Design", "CC0039:Cast Properly", Justification = "Dassault Interop")]
[SuppressMessage("Style", "IDE1006:Naming Styles", Justification = "Dassault Interop")]
[SuppressMessage("Style", "IDE0079:Remove unnecessary suppression", Justification = "Interop")]
public interface IEFIFinishingCallbacks
{
    /// <summary>
    /// Receives the current evaluation step along with the slice index and total slice count, and
    /// returns nothing to the caller.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(1)]
    void ProgressStepCallback(int evaluationStep, int currentSlice, int numSlices);

    /// <summary>
    /// The only member that sends a value back to the caller. Its bool carries no status code
    /// alongside it.
    /// </summary>
    [MethodImpl(MethodImplOptions.InternalCall)]
    [DispId(2)]
    bool StopComputeCallback();
}
