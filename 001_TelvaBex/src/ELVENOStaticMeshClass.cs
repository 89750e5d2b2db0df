/*
 * Exposes a native COM mesh object to managed code through a runtime callable wrapper.
 * Constructing the class activates the COM class named by the Guid. Every method is an extern stub
 * with no managed body, so each call is marshaled to the native implementation and its results are
 * marshaled back. Scalars pass as COM primitives, strings as BSTRs, and object parameters as
 * VARIANTs, which carry arrays as SAFEARRAYs. The wrapper keeps no state of its own; all mesh data
 * lives in the one native object it wraps, and calls reach it in the order they are issued.
 */
namespace TelvaBex
{
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	/// <summary>
	/// The Guid is the CLSID used for activation. new ELVENOStaticMeshClass() asks COM to create
	/// that class and throws a COMException if it cannot. ClassInterfaceType.None means no class
	/// interface is generated, so members are reached through the two implemented interfaces. The
	/// native object lives while the wrapper is reachable, or until Marshal.ReleaseComObject
	/// releases it.
	/// </summary>
	[ComImport, Guid("5D7D6A06-BCA1-47EC-A95B-C6D3BFE06967"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ELVENOStaticMeshClass : ELVENOStaticMesh, IEFIStaticMesh
	{
		/// <summary>
		/// extern with InternalCall makes the runtime forward the call to the native object.
		/// PreserveSig is not set, so a failing HRESULT is thrown as an exception, and the bool
		/// result is a separate value set by the native method. pBody is sent as an IDispatch
		/// pointer, and null sends a null pointer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		public virtual extern bool LoadSWBody([MarshalAs(UnmanagedType.IDispatch)] object pBody, double curveError, double curveAngleError, double surfaceError, double surfaceAngleError);
		/// <summary>
		/// The tolerances, widths, matchType and highQuality all pass by value with no managed
		/// checks, so any validation of their ranges happens natively.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		public virtual extern bool LoadSWBodyAdvanced([MarshalAs(UnmanagedType.IDispatch)] object pBody, double curveError, double curveAngleError, double surfaceError, double surfaceAngleError, double minFacetWidth, double maxFacetWidth, int matchType, bool highQuality);
		/// <summary>
		/// The filename is copied into a BSTR for the call, which the marshaler frees afterwards.
		/// With a void return, a failure can only surface as an exception raised from the HRESULT.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		public virtual extern void Load([MarshalAs(UnmanagedType.BStr)] string filename);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(4)]
		public virtual extern void Save([MarshalAs(UnmanagedType.BStr)] string filename);
		/// <summary>
		/// The result comes back as a separate COM interface pointer typed as ELVENOStaticMesh,
		/// not as this class. Its lifetime follows COM reference counting through the runtime
		/// callable wrapper.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern ELVENOStaticMesh copy();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(6)]
		public virtual extern void Clear();
		/// <summary>
		/// The color and alpha doubles are not clamped on the managed side; whatever range is
		/// accepted is decided natively.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		public virtual extern bool SetDefaultMaterial(double Red, double Green, double Blue, double alpha);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		public virtual extern bool SetFaceMaterial(int faceIdx, double Red, double Green, double Blue, double alpha);
		/// <summary>
		/// Both arguments are VARIANTs passed by reference. A managed array travels inside as a
		/// SAFEARRAY typed by its element type. Because the reference is two-way, the native side
		/// may replace the value, so the caller's variable can hold a different object after the
		/// call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(9)]
		public virtual extern bool SetFacesMaterials([MarshalAs(UnmanagedType.Struct)] ref object facedIdxs, [MarshalAs(UnmanagedType.Struct)] ref object material);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(10)]
		public virtual extern bool SetFacesMaterial([MarshalAs(UnmanagedType.Struct)] ref object facedIdxs, double Red, double Green, double Blue, double alpha);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(11)]
		public virtual extern bool RemoveFaceMaterial(int faceIdx);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(12)]
		public virtual extern bool RemoveFacesMaterial([MarshalAs(UnmanagedType.Struct)] ref object facesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(13)]
		public virtual extern bool RemoveMaterials();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(14)]
		public virtual extern bool HasFaceMaterial(int faceIdx);
		/// <summary>
		/// Each out double is a pointer the native code writes into, filled in the same call that
		/// produces the bool result.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(15)]
		public virtual extern bool GetFaceMaterial(int faceIdx, out double Red, out double Green, out double Blue, out double alpha);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		public virtual extern bool SetDefaultLineStyle(double Red, double Green, double Blue, double alpha, double width, bool DepthTest);
		/// <summary>
		/// DepthTest is marshaled as a VARIANT_BOOL by default, so the native side sees -1 for true
		/// and 0 for false.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(17)]
		public virtual extern bool SetEdgeLineStyle(int edgeIdx, double Red, double Green, double Blue, double alpha, double width, bool DepthTest);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(18)]
		public virtual extern bool SetEdgesLineStyles([MarshalAs(UnmanagedType.Struct)] ref object edgesIdxs, [MarshalAs(UnmanagedType.Struct)] ref object lineStyle);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(19)]
		public virtual extern bool SetEdgesLineStyle([MarshalAs(UnmanagedType.Struct)] ref object edgesIdxs, double Red, double Green, double Blue, double alpha, double width, bool DepthTest);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(20)]
		public virtual extern bool RemoveEdgeLineStyle(int edgeIdx);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(21)]
		public virtual extern bool RemoveEdgesLineStyle([MarshalAs(UnmanagedType.Struct)] ref object edgesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(22)]
		public virtual extern bool RemoveLineStyles();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(23)]
		public virtual extern bool HasEdgeLineStyle(int edgeIdx);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(24)]
		public virtual extern bool GetEdgeLineStyle(int edgeIdx, out double Red, out double Green, out double Blue, out double alpha, out double width, out bool DepthTest);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(25)]
		public virtual extern bool SetDisplayStyle(int displayStyle);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(26)]
		public virtual extern int GetDisplayStyle();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(27)]
		public virtual extern void EnableDrawMeshMaterials();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(28)]
		public virtual extern void DisableDrawMeshMaterials();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(29)]
		public virtual extern void EnableDrawSilhouette();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(30)]
		public virtual extern void DisableDrawSilhouhette();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(31)]
		public virtual extern bool IsDrawSilhouhetteEnabled();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(32)]
		public virtual extern bool ComputeRayIntersectionAcceleration();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(33)]
		public virtual extern bool IsRayIntersectionAccelerationComputed();
		/// <summary>
		/// The returned bool and the out intersects flag are separate outputs written by one call,
		/// so each has to be read on its own.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(34)]
		public virtual extern bool ClosestIntersectFaces([MarshalAs(UnmanagedType.Struct)] ref object rayOrigin, [MarshalAs(UnmanagedType.Struct)] ref object rayDirection, out bool intersects, out int intersectedFaceIdx, out double intersectCoordinate);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(35)]
		public virtual extern bool ClosestIntersectEdges([MarshalAs(UnmanagedType.Struct)] ref object rayOrigin, [MarshalAs(UnmanagedType.Struct)] ref object rayDirection, double radius, out bool intersects, out int intersectedEdgeIdx, out double intersectCoordinate);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(36)]
		public virtual extern bool ClosestIntersectNodes([MarshalAs(UnmanagedType.Struct)] ref object rayOrigin, [MarshalAs(UnmanagedType.Struct)] ref object rayDirection, double radius, out bool intersects, out int intersectedNodeIdx, out double intersectCoordinate);
		/// <summary>
		/// Counts are fetched from the native object on every call and nothing is cached in the
		/// wrapper. A loop that calls NumFaces in its condition therefore crosses into native code
		/// on each iteration.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(37)]
		public virtual extern int NumFaces();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(38)]
		public virtual extern int NumEdges();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(39)]
		public virtual extern int NumNodes();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(40)]
		public virtual extern int NumTriangles();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(41)]
		public virtual extern int NumFins();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(42)]
		public virtual extern int NumVertices();
		/// <summary>
		/// The out VARIANT is converted back to a managed object. A SAFEARRAY arrives as a managed
		/// array typed by its element type, and VT_EMPTY arrives as null, so callers check the
		/// runtime type before use.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(43)]
		public virtual extern bool GetFaceEdges(int faceIdx, [MarshalAs(UnmanagedType.Struct)] out object faceEdgesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(44)]
		public virtual extern bool GetEdgeFaces(int edgeIdx, out int edgeFirstFaceIdx, out int edgeSecondFaceIdx);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(45)]
		public virtual extern bool GetEdgeNodes(int edgeIdx, out int edgeFirstNodeIdx, out int edgeSecondNodeIdx);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(46)]
		public virtual extern bool GetNodeEdges(int nodeIdx, [MarshalAs(UnmanagedType.Struct)] out object nodeEdgesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(47)]
		public virtual extern bool GetFaceRing(int faceIdx, int nthRing, bool withPreviousRings, [MarshalAs(UnmanagedType.Struct)] out object ringFacesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(48)]
		public virtual extern bool GetFacesRing([MarshalAs(UnmanagedType.Struct)] ref object facesIdxs, int nthRing, bool withPreviousRings, [MarshalAs(UnmanagedType.Struct)] out object ringFacesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(49)]
		public virtual extern bool GetFacesBoundaryEdges([MarshalAs(UnmanagedType.Struct)] ref object facesIdxs, [MarshalAs(UnmanagedType.Struct)] out object boundaryEdgesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(50)]
		public virtual extern int GetFaceNumLoops(int faceIdx);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(51)]
		public virtual extern bool GetFaceLoop(int faceIdx, int faceLoopIdx, [MarshalAs(UnmanagedType.Struct)] out object faceLoopEdgesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(52)]
		public virtual extern int GetEdgeNumLoops(int edgeIdx);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(53)]
		public virtual extern bool GetEdgeLoop(int edgeIdx, int edgeLoopIdx, [MarshalAs(UnmanagedType.Struct)] out object edgeLoopEdgesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(54)]
		public virtual extern bool GetFaceEdgeLoop(int faceIdx, int edgeIdx, [MarshalAs(UnmanagedType.Struct)] out object faceEdgeLoopEdgesIdxs);
		/// <summary>
		/// boundaryEdgesIdxs goes in as a by-reference VARIANT that the native side may rewrite,
		/// while faceComponentFacesIdxs is output only.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(55)]
		public virtual extern bool GetFaceComponent(int faceIdx, [MarshalAs(UnmanagedType.Struct)] ref object boundaryEdgesIdxs, [MarshalAs(UnmanagedType.Struct)] out object faceComponentFacesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(56)]
		public virtual extern bool GetEdgeTangentComponent(int edgeIdx, double Tolerance, [MarshalAs(UnmanagedType.Struct)] out object edgeTangentEdgesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(57)]
		public virtual extern bool GetFacePlane(int faceIdx, [MarshalAs(UnmanagedType.Struct)] out object facePlanePoint, [MarshalAs(UnmanagedType.Struct)] out object facePlaneNormal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(58)]
		public virtual extern bool GetEdgeLine(int faceIdx, [MarshalAs(UnmanagedType.Struct)] out object edgeLineStart, [MarshalAs(UnmanagedType.Struct)] out object edgeLineEnd);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(59)]
		public virtual extern bool IsLoop([MarshalAs(UnmanagedType.Struct)] ref object edgesIdxs);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(60)]
		public virtual extern bool IsFacePlanar(int faceIdx, double Tolerance);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(61)]
		public virtual extern bool IsEdgeLinear(int edgeIdx, double Tolerance);
		/// <summary>
		/// Both corners come back as out VARIANTs whose layout is set natively and must be read
		/// from the returned objects.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(62)]
		public virtual extern bool GetBoundingBox([MarshalAs(UnmanagedType.Struct)] out object PMin, [MarshalAs(UnmanagedType.Struct)] out object PMax);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(63)]
		public virtual extern bool GetNodePosition(int nodeIdx, out double X, out double Y, out double Z);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(64)]
		public virtual extern bool GetEdgeDirection(int edgeIdx, int nodeIdx, out double X, out double Y, out double Z);
		/// <summary>
		/// translation is a by-reference VARIANT, so a managed double array is sent as a SAFEARRAY
		/// and may be replaced on return.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(65)]
		public virtual extern bool Translate([MarshalAs(UnmanagedType.Struct)] ref object translation);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(66)]
		public virtual extern bool Rotate(double precession, double nutation, double spin);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(67)]
		public virtual extern bool Scale(double scaleX, double scaleY, double scaleZ);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(68)]
		public virtual extern bool ScaleUniform(double Scale);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(69)]
		public virtual extern bool Transform([MarshalAs(UnmanagedType.Struct)] ref object XForm);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(70)]
		public virtual extern bool TransformInverse([MarshalAs(UnmanagedType.Struct)] ref object XForm);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(71)]
		public virtual extern bool Mirror([MarshalAs(UnmanagedType.Struct)] ref object mirrorPlanePoint, [MarshalAs(UnmanagedType.Struct)] ref object mirrorPlaneNormal);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(72)]
		public virtual extern bool Reverse();
		/// <summary>
		/// addedMesh is passed as a COM interface pointer. Another instance of this class, such as
		/// one returned by copy, hands over its own native object. A managed implementation of
		/// ELVENOStaticMesh is exposed through a COM callable wrapper for the call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(73)]
		public virtual extern bool Concatenate([MarshalAs(UnmanagedType.Interface)] ELVENOStaticMesh addedMesh);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(74)]
		public virtual extern bool CreateAABB([MarshalAs(UnmanagedType.Struct)] ref object PMin, [MarshalAs(UnmanagedType.Struct)] ref object PMax);
		/// <summary>
		/// numU and numV are ints passed straight through, and no managed check stops zero or
		/// negative counts from reaching the native side.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(75)]
		public virtual extern bool CreateUVSphere([MarshalAs(UnmanagedType.Struct)] ref object center, double radius, int numU, int numV);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(76)]
		public virtual extern bool CreateIcoSphere([MarshalAs(UnmanagedType.Struct)] ref object center, double radius, int numRefineSteps);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(77)]
		public virtual extern bool CreateArrow([MarshalAs(UnmanagedType.Struct)] ref object origin, [MarshalAs(UnmanagedType.Struct)] ref object Direction, double tubeLength, double hoodLength, double tubeRadius, double hoodRadius, int numU);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(78)]
		public virtual extern bool CreateTruncatedCube([MarshalAs(UnmanagedType.Struct)] ref object center, double cubeLength, double cornersRatio, double edgesRatio);
		/// <summary>
		/// The returned VARIANT is unwrapped into an object. An interface pointer arrives as a COM
		/// wrapper object and an empty VARIANT as null, so the result needs a null check and a
		/// cast.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(79)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetSWFacePtr(int faceIdx);
		/// <summary>
		/// Has the same VARIANT return as GetSWFacePtr but takes no index. A SAFEARRAY of interface
		/// pointers, if returned, arrives as a managed object array.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(80)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object GetSWFacesPtrs();
	}
}
