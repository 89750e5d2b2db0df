/*
 * Declares a managed binding to a native COM static mesh object, so .NET code can call it through
 * a runtime callable wrapper rather than through a managed implementation. Each call is routed by
 * the interface's vtable order and, for late-bound callers, by its DispId. Points, vectors, index
 * lists, materials and transforms cross as VARIANTs typed object, so callers box inputs and cast
 * outputs. Whole meshes cross as ELVENOStaticMesh interface pointers. All mesh state lives in the
 * native object behind the wrapper.
 */
namespace TelvaBex
{
    /// <summary>
    /// ComImport marks the interface as defined in COM. The Guid is the IID the runtime sends to
    /// QueryInterface when a COM object is cast to this type, so it must match the native
    /// definition or the cast throws InvalidCastException. With no InterfaceTypeAttribute the
    /// interface is treated as dual: IUnknown and IDispatch slots come first, then these methods in
    /// source order. Reordering, inserting or removing a member shifts every later slot.
    /// PreserveSig is not applied, so a failing native HRESULT surfaces as an exception, and each
    /// declared return value is the native [out, retval] parameter.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("7C8E46F5-AFA8-4EE5-A986-21B38F8DD5D8")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IEFIStaticMesh
    {
        
        /// <summary>
        /// DispIds run from 1 to 80 in declaration order, and late-bound callers invoke members by
        /// these ids, so an id must stay with its member. pBody is marshaled as an IDispatch
        /// pointer, so the argument must expose IDispatch. The four tolerances pass by value and
        /// are not checked on the managed side. The bool result is marshaled as a VARIANT_BOOL, the
        /// default for bool in COM interface methods.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        bool LoadSWBody([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pBody, double curveError, double curveAngleError, double surfaceError, double surfaceAngleError);
        
        /// <summary>
        /// Takes the same body and four error values as LoadSWBody, plus two facet width bounds, an
        /// integer matchType and a highQuality flag. No enum constrains matchType, so any int
        /// reaches the native side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        bool LoadSWBodyAdvanced([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object pBody, double curveError, double curveAngleError, double surfaceError, double surfaceAngleError, double minFacetWidth, double maxFacetWidth, int matchType, bool highQuality);
        
        /// <summary>
        /// The filename is marshaled as a BSTR. The void return means a failed load is reported
        /// only as an exception raised from the HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void Load([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string filename);
        
        /// <summary>
        /// Uses the same BSTR filename convention as Load, and its failures also arrive only as
        /// exceptions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void Save([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string filename);
        
        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper and typed as
        /// ELVENOStaticMesh, the same type Concatenate accepts.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ELVENOStaticMesh copy();
        
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        void Clear();
        
        /// <summary>
        /// Color is passed as four separate doubles. Nothing on the managed side limits their
        /// range.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        bool SetDefaultMaterial(double Red, double Green, double Blue, double alpha);
        
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        bool SetFaceMaterial(int faceIdx, double Red, double Green, double Blue, double alpha);
        
        /// <summary>
        /// UnmanagedType.Struct on a ref object sends a pointer to a VARIANT. A boxed int[] travels
        /// as a SAFEARRAY inside it. Because the parameter is ref, the caller must pass a variable,
        /// and any VARIANT the native side writes back replaces that variable's value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        bool SetFacesMaterials([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object facedIdxs, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object material);
        
        /// <summary>
        /// Applies one color, given as four doubles, to every face in the index VARIANT.
        /// SetFacesMaterials instead takes its material data as a second VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        bool SetFacesMaterial([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object facedIdxs, double Red, double Green, double Blue, double alpha);
        
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        bool RemoveFaceMaterial(int faceIdx);
        
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        bool RemoveFacesMaterial([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object facesIdxs);
        
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        bool RemoveMaterials();
        
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        bool HasFaceMaterial(int faceIdx);
        
        /// <summary>
        /// The four out doubles need no initial value. The native side writes them through
        /// pointers, and they are separate from the bool result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        bool GetFaceMaterial(int faceIdx, out double Red, out double Green, out double Blue, out double alpha);
        
        /// <summary>
        /// Extends the material color with a width double and a DepthTest bool. That bool crosses
        /// as a VARIANT_BOOL, like every bool in this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        bool SetDefaultLineStyle(double Red, double Green, double Blue, double alpha, double width, bool DepthTest);
        
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        bool SetEdgeLineStyle(int edgeIdx, double Red, double Green, double Blue, double alpha, double width, bool DepthTest);
        
        /// <summary>
        /// Follows the same two ref VARIANT shape as SetFacesMaterials: one VARIANT holds edge
        /// indices and the other holds line style data.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        bool SetEdgesLineStyles([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object edgesIdxs, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object lineStyle);
        
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        bool SetEdgesLineStyle([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object edgesIdxs, double Red, double Green, double Blue, double alpha, double width, bool DepthTest);
        
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        bool RemoveEdgeLineStyle(int edgeIdx);
        
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        bool RemoveEdgesLineStyle([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object edgesIdxs);
        
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        bool RemoveLineStyles();
        
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        bool HasEdgeLineStyle(int edgeIdx);
        
        /// <summary>
        /// Returns six values through out parameters, including an out bool marshaled as a
        /// VARIANT_BOOL pointer. They are distinct from the returned bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        bool GetEdgeLineStyle(int edgeIdx, out double Red, out double Green, out double Blue, out double alpha, out double width, out bool DepthTest);
        
        /// <summary>
        /// The display style is a bare int with no enum declared. GetDisplayStyle hands back an int
        /// in the same way.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        bool SetDisplayStyle(int displayStyle);
        
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        int GetDisplayStyle();
        
        /// <summary>
        /// The Enable and Disable members return nothing, so their only observable effect is on the
        /// native object. IsDrawSilhouhetteEnabled is the one reader declared for these toggles.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        void EnableDrawMeshMaterials();
        
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        void DisableDrawMeshMaterials();
        
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        void EnableDrawSilhouette();
        
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        void DisableDrawSilhouhette();
        
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        bool IsDrawSilhouhetteEnabled();
        
        /// <summary>
        /// Returns a bool, and IsRayIntersectionAccelerationComputed reports a bool that can be
        /// checked before running the Closest queries.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        bool ComputeRayIntersectionAcceleration();
        
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        bool IsRayIntersectionAccelerationComputed();
        
        /// <summary>
        /// The ray origin and direction go in as ref VARIANTs holding boxed coordinates. Three out
        /// values come back: a hit flag, a face index and a double position. The hit flag
        /// intersects is separate from the method's own bool result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        bool ClosestIntersectFaces([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rayOrigin, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rayDirection, out bool intersects, out int intersectedFaceIdx, out double intersectCoordinate);
        
        /// <summary>
        /// Same ray convention as ClosestIntersectFaces, with a radius passed by value before the
        /// outputs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        bool ClosestIntersectEdges([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rayOrigin, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rayDirection, double radius, out bool intersects, out int intersectedEdgeIdx, out double intersectCoordinate);
        
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        bool ClosestIntersectNodes([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rayOrigin, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object rayDirection, double radius, out bool intersects, out int intersectedNodeIdx, out double intersectCoordinate);
        
        /// <summary>
        /// NumFaces through NumVertices each return a plain int with no arguments. They are the
        /// counts that the int indices elsewhere in this interface refer to.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        int NumFaces();
        
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        int NumEdges();
        
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        int NumNodes();
        
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        int NumTriangles();
        
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        int NumFins();
        
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        int NumVertices();
        
        /// <summary>
        /// The out object receives a VARIANT filled by the native side, which the runtime converts
        /// to a managed object. For example, a SAFEARRAY of 4-byte ints becomes an int[]. The
        /// caller casts the result to whatever array type arrives.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        bool GetFaceEdges(int faceIdx, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object faceEdgesIdxs);
        
        /// <summary>
        /// An edge yields two face indices through two out ints rather than through a VARIANT
        /// array.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        bool GetEdgeFaces(int edgeIdx, out int edgeFirstFaceIdx, out int edgeSecondFaceIdx);
        
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        bool GetEdgeNodes(int edgeIdx, out int edgeFirstNodeIdx, out int edgeSecondNodeIdx);
        
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        bool GetNodeEdges(int nodeIdx, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object nodeEdgesIdxs);
        
        /// <summary>
        /// nthRing and withPreviousRings pass by value, and the resulting face indices return in a
        /// fresh out VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        bool GetFaceRing(int faceIdx, int nthRing, bool withPreviousRings, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object ringFacesIdxs);
        
        /// <summary>
        /// The input face set is a ref VARIANT and the ring result is a separate out VARIANT, so
        /// the input variable is not where the result appears.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        bool GetFacesRing([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object facesIdxs, int nthRing, bool withPreviousRings, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object ringFacesIdxs);
        
        /// <summary>
        /// Takes a face set in a ref VARIANT and returns boundary edge indices in an out VARIANT,
        /// the same input and output split as GetFacesRing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        bool GetFacesBoundaryEdges([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object facesIdxs, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object boundaryEdgesIdxs);
        
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        int GetFaceNumLoops(int faceIdx);
        
        /// <summary>
        /// GetFaceNumLoops returns an int count. GetFaceLoop takes a loop index together with the
        /// face index and returns that loop's edges as an out VARIANT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        bool GetFaceLoop(int faceIdx, int faceLoopIdx, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object faceLoopEdgesIdxs);
        
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        int GetEdgeNumLoops(int edgeIdx);
        
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        bool GetEdgeLoop(int edgeIdx, int edgeLoopIdx, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object edgeLoopEdgesIdxs);
        
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        bool GetFaceEdgeLoop(int faceIdx, int edgeIdx, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object faceEdgeLoopEdgesIdxs);
        
        /// <summary>
        /// Mixes one by-value face index, a ref VARIANT of boundary edges that the native side may
        /// rewrite, and an out VARIANT for the resulting faces.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        bool GetFaceComponent(int faceIdx, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object boundaryEdgesIdxs, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object faceComponentFacesIdxs);
        
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        bool GetEdgeTangentComponent(int edgeIdx, double Tolerance, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object edgeTangentEdgesIdxs);
        
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        bool GetFacePlane(int faceIdx, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object facePlanePoint, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object facePlaneNormal);
        
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        bool GetEdgeLine(int faceIdx, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object edgeLineStart, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object edgeLineEnd);
        
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        bool IsLoop([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object edgesIdxs);
        
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        bool IsFacePlanar(int faceIdx, double Tolerance);
        
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        bool IsEdgeLinear(int edgeIdx, double Tolerance);
        
        /// <summary>
        /// Both corners come back as out VARIANTs that the caller casts after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        bool GetBoundingBox([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object PMin, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object PMax);
        
        /// <summary>
        /// Coordinates come back as three out doubles, not as a VARIANT. This differs from
        /// GetBoundingBox and GetFacePlane.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        bool GetNodePosition(int nodeIdx, out double X, out double Y, out double Z);
        
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        bool GetEdgeDirection(int edgeIdx, int nodeIdx, out double X, out double Y, out double Z);
        
        /// <summary>
        /// The translation vector is a ref VARIANT. Rotate, Scale and ScaleUniform take plain
        /// doubles instead.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        bool Translate([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object translation);
        
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        bool Rotate(double precession, double nutation, double spin);
        
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        bool Scale(double scaleX, double scaleY, double scaleZ);
        
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        bool ScaleUniform(double Scale);
        
        /// <summary>
        /// Transform and TransformInverse share the same single ref VARIANT shape for XForm.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        bool Transform([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object XForm);
        
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        bool TransformInverse([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object XForm);
        
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        bool Mirror([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object mirrorPlanePoint, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object mirrorPlaneNormal);
        
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        bool Reverse();
        
        /// <summary>
        /// The argument is marshaled as an interface pointer. A wrapped COM mesh passes its
        /// underlying pointer, while a managed implementation would be exposed through a COM
        /// callable wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        bool Concatenate([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOStaticMesh addedMesh);
        
        /// <summary>
        /// The Create members take their anchor points as ref VARIANTs and their sizes and counts
        /// as plain doubles and ints, returning a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        bool CreateAABB([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object PMin, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object PMax);
        
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        bool CreateUVSphere([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object center, double radius, int numU, int numV);
        
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        bool CreateIcoSphere([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object center, double radius, int numRefineSteps);
        
        [System.Runtime.InteropServices.DispIdAttribute(77)]
        bool CreateArrow([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object origin, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Direction, double tubeLength, double hoodLength, double tubeRadius, double hoodRadius, int numU);
        
        [System.Runtime.InteropServices.DispIdAttribute(78)]
        bool CreateTruncatedCube([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object center, double cubeLength, double cornersRatio, double edgesRatio);
        
        /// <summary>
        /// The result is a VARIANT converted to object, so its runtime type depends on what the
        /// native side stores. The caller inspects or casts it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(79)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetSWFacePtr(int faceIdx);
        
        /// <summary>
        /// Takes no arguments and returns its result as a VARIANT converted to object, like
        /// GetSWFacePtr.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object GetSWFacesPtrs();
    }
}
