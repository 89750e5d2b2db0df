/*
 * Declares three COM-imported classes whose members have no managed body: each call is forwarded
 * by the runtime to the COM object registered under the class's Guid, which is created when the
 * class is constructed with new. The classes share interface types rather than state. The roughing
 * class takes ELVENOStaticMesh inputs and hands back EFIPLine and ELVENOHeightMap results. The
 * spline class both consumes and produces EFIPLine, so one polyline type flows between them. No
 * call order is enforced on the managed side; any ordering rules live in the COM server.
 */
namespace TelvaBex {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;


    // CoClass: ELVENORoughingClass
    [ComImport]
    [Guid("3AA30A23-560C-4E15-BBF2-C7A8665FF2AC")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ELVENORoughingClass : IEFIRoughing, ELVENORoughing, IEFIRoughingBase {
        
        /// <summary>
        /// Both meshes cross as COM interface pointers. Because the method returns void, a failing
        /// HRESULT from the server reaches the caller as a COMException rather than as a return
        /// value.
        /// </summary>
        [DispId(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Initialize([MarshalAs(UnmanagedType.Interface)] ELVENOStaticMesh partMesh, [MarshalAs(UnmanagedType.Interface)] ELVENOStaticMesh stockMesh);
        
        /// <summary>
        /// Each ref object is marshalled as a VARIANT in both directions, so after the call the
        /// caller's variables may hold values written by the server. A managed array placed in them
        /// travels as a SAFEARRAY inside the VARIANT.
        /// </summary>
        [DispId(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetRoughingPlanes(
            [MarshalAs(UnmanagedType.Struct)] ref object mainPlanes, 
            [MarshalAs(UnmanagedType.Struct)] ref object secondaryPlanes);
        
        /// <summary>
        /// The int is a raw code with no managed enum attached, so the compiler checks nothing
        /// about its range, and the server decides what is valid. The bool result is the server's
        /// own answer and is separate from any COM exception.
        /// </summary>
        [DispId(3)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetMedialAxisRefinement(int refinement);
        
        /// <summary>
        /// As with the refinement setter, the algorithm is an unchecked int code.
        /// </summary>
        [DispId(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetMainFillingAlgorithm(int algorithm);
        
        /// <summary>
        /// All three values are copied in by value. This method and the secondary variant below
        /// take identical parameter lists, so swapping the two calls compiles without complaint.
        /// </summary>
        [DispId(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetMainOffsetParameters(
            double transitionOffset, 
            double transitionTolerance, 
            bool performSpirals);
        
        /// <summary>
        /// Mirrors the main offset setter parameter for parameter, but is dispatched under a
        /// separate DispId.
        /// </summary>
        [DispId(6)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetSecondaryOffsetParameters(
            double transitionOffset, 
            double transitionTolerance, 
            bool performSpirals);
        
        /// <summary>
        /// scheduling and constraint are two independent int codes. The order of arguments matters
        /// because both share the same type.
        /// </summary>
        [DispId(7)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetMainScanningParameters(int scheduling, int constraint);
        
        /// <summary>
        /// Same signature as the main scanning setter; only the DispId differs.
        /// </summary>
        [DispId(8)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetSecondaryScanningParameters(int scheduling, int constraint);
        
        /// <summary>
        /// Two doubles and a flag, all passed by value.
        /// </summary>
        [DispId(9)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetMainTrochoidalParameters(
            double coveringTolerance, 
            double smoothness, 
            bool addTransitionSegments);
        
        /// <summary>
        /// roughingDirection crosses as an IDispatch pointer, so it must be a COM-visible object.
        /// The two out objects are VARIANTs created by the server, so callers must inspect or cast
        /// them before use.
        /// </summary>
        [DispId(10)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool GetRoughingPlanesUniform(
            int numMainPlanes, 
            int numSecondaryPlanes, 
            [MarshalAs(UnmanagedType.IDispatch)] object roughingDirection, 
            [MarshalAs(UnmanagedType.Struct)] out object outMainRoughingPlanesPoints, 
            [MarshalAs(UnmanagedType.Struct)] out object outSecondaryRoughingPlanesPoints);
        
        /// <summary>
        /// This is the only member with three out parameters. The trajectory and height map come
        /// back as runtime-callable wrappers around COM interfaces, and status is returned as a
        /// plain int beside the bool result.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool Compute(
            bool force, 
            [MarshalAs(UnmanagedType.Interface)] out EFIPLine trajectory, 
            [MarshalAs(UnmanagedType.Interface)] out ELVENOHeightMap heigtMap, 
            out int status);
        
        /// <summary>
        /// The [In] attribute only states the direction that a by-value double already has.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetToolRadius([In] double radius);
        
        /// <summary>
        /// Both arguments cross as IDispatch pointers, so plain managed values that are not
        /// COM-visible cannot be passed.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetUpDirection(
            [MarshalAs(UnmanagedType.IDispatch)] object upDirection, 
            [MarshalAs(UnmanagedType.IDispatch)] object minPlanePoint);
        
        /// <summary>
        /// Takes the same kind of IDispatch direction object as GetRoughingPlanesUniform.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetRoughingDirection([MarshalAs(UnmanagedType.IDispatch)] object roughingDirection);
        
        /// <summary>
        /// A single double passed by value.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetPartExtraThickness(double extraThickness);
        
        /// <summary>
        /// A single double passed by value.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetStockOffset(double Offset);
        
        /// <summary>
        /// The int is passed unchecked.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetRoughingGridLOD(int LOD);
        
        /// <summary>
        /// The name overlaps SetMedialAxisRefinement, but this is a distinct COM member.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetMaterialRemovalRefinement(int refinement);
        
        /// <summary>
        /// wallSide is an unchecked int code.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetWallSide(int wallSide);
        
        /// <summary>
        /// A single double passed by value.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetMaxErrorSampling(double maxErrorSampling);
        
        /// <summary>
        /// Takes no arguments, and the server resolves the effect.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool ResetConstraints();
        
        /// <summary>
        /// Four out interfaces are returned together, one point and three vectors, each wrapped as
        /// its own RCW.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool GetConstraintsBasis(
            [MarshalAs(UnmanagedType.Interface)] out ELVENOPoint origin, 
            [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur X, 
            [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur Y, 
            [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur Z);
        
        /// <summary>
        /// Shares its trailing four parameters with the other Add*Constraint methods. The circle
        /// centre crosses as IDispatch.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool AddCircleConstraint(
            int constraintType, 
            [MarshalAs(UnmanagedType.IDispatch)] object circleCenter, 
            double circleRadius, 
            int contraintExtent, 
            double constraintMaxZ, 
            int constraintBoundaryBehaviour, 
            double constraintBoundaryOffset);
        
        /// <summary>
        /// Adds a direction object and a width and height to the shared constraint tail. Both
        /// geometric objects cross as IDispatch.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool AddRectangleConstraint(
            int constraintType, 
            [MarshalAs(UnmanagedType.IDispatch)] object rectangleCenter, 
            [MarshalAs(UnmanagedType.IDispatch)] object rectangleDirection, 
            double width, 
            double height, 
            int contraintExtent, 
            double constraintMaxZ, 
            int constraintBoundaryBehaviour, 
            double constraintBoundaryOffset);
        
        /// <summary>
        /// The polyline is a ref VARIANT, so the server may write back into the caller's variable.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool AddPolylineConstraint(
            int constraintType, 
            [MarshalAs(UnmanagedType.Struct)] ref object polyline2D, 
            double maxOvershoot, 
            int contraintExtent, 
            double constraintMaxZ, 
            int constraintBoundaryBehaviour, 
            double constraintBoundaryOffset);
        
        /// <summary>
        /// Same shape as AddPolylineConstraint, but takes a VARIANT holding several polylines.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool AddPolylinesConstraint(
            int constraintType, 
            [MarshalAs(UnmanagedType.Struct)] ref object polylines2D, 
            double maxOvershoot, 
            int contraintExtent, 
            double constraintMaxZ, 
            int constraintBoundaryBehaviour, 
            double constraintBoundaryOffset);
        
        /// <summary>
        /// A single double passed by value.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetTransitionOffset(double transitionOffset);
        
        /// <summary>
        /// The callbacks object crosses as IDispatch, so the server calls back into it through late
        /// binding.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool SetCallbacks([MarshalAs(UnmanagedType.IDispatch)] object callbacks);
        
        /// <summary>
        /// Takes no arguments.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool ResetCallbacks();
        
        /// <summary>
        /// Declared with no parameters, so this hides System.Object.GetType for callers holding a
        /// ELVENORoughingClass reference; through an object or interface reference the normal
        /// Type-returning method is still called.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern int GetType();
    }

    // CoClass: EFISWBodyMeshClass
    [ComImport]
    [Guid("AB71880D-EEDE-4745-9784-038C636AF8FD")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class EFISWBodyMeshClass : IEFISWBodyMesh, EFISWBodyMesh {
        
        /// <summary>
        /// pBody crosses as IDispatch. The two doubles and the flag are copied in by value, and
        /// errors surface as COMException because the method returns void.
        /// </summary>
        [DispId(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void LoadBody(
            [MarshalAs(UnmanagedType.IDispatch)] object pBody, 
            double Erreur, 
            double AngleErreur, 
            bool UseHighQuality);
        
        /// <summary>
        /// VSelection is a by-value VARIANT, so changes made by the server are not copied back to
        /// the caller.
        /// </summary>
        [DispId(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Selection(
            [MarshalAs(UnmanagedType.Struct)] object VSelection, 
            bool Append);
        
        /// <summary>
        /// Same as LoadBody, with an extra IDispatch argument passed ahead of the body.
        /// </summary>
        [DispId(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void LoadBody2(
            [MarshalAs(UnmanagedType.IDispatch)] object pMDoc, 
            [MarshalAs(UnmanagedType.IDispatch)] object pBody, 
            double Erreur, 
            double AngleErreur, 
            bool UseHighQuality);
        
        /// <summary>
        /// Three doubles copied in, with nothing returned.
        /// </summary>
        [DispId(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetSectionPosition(double Position, double A, double C);
        
        /// <summary>
        /// Takes the same A and C pair as SetSectionPosition, but without a position.
        /// </summary>
        [DispId(6)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Set3XRDirection(double A, double C);
        
        /// <summary>
        /// Takes only the position.
        /// </summary>
        [DispId(7)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Set3XRSectionPosition(double Position);
    }

    // CoClass: ELVENOSpline3Class
    [ComImport]
    [Guid("FF2DF202-9F43-4987-AA4B-C23FAA1F3E81")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    public class ELVENOSpline3Class : IEFISpline3, ELVENOSpline3 {
        
        /// <summary>
        /// V travels as a by-value VARIANT, so a managed array is sent as a SAFEARRAY copy.
        /// </summary>
        [DispId(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void InitSpline([MarshalAs(UnmanagedType.Struct)] object V);
        
        /// <summary>
        /// The returned EFIPLine is an interface pointer wrapped in an RCW.
        /// </summary>
        [DispId(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getSegmentApproximation(double Erreur, double lmin);
        
        /// <summary>
        /// Takes no arguments and returns an EFIPLine wrapper.
        /// </summary>
        [DispId(3)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getEnveloppe();
        
        /// <summary>
        /// The result comes back as a VARIANT converted to object, so callers must cast it to
        /// whatever the server placed in it.
        /// </summary>
        [DispId(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object TestIntersection();
        
        /// <summary>
        /// Has the same parameters as getSegmentApproximation but is a separate DispId.
        /// </summary>
        [DispId(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getArcApproximation(double Erreur, double lmin);
        
        /// <summary>
        /// Like InitSpline, with two extra doubles passed by value.
        /// </summary>
        [DispId(6)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void InitSplinetdtf(
            [MarshalAs(UnmanagedType.Struct)] object V, 
            double td, 
            double tf);
        
        /// <summary>
        /// ind is passed unchecked, so any bounds rule belongs to the server.
        /// </summary>
        [DispId(7)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOPoint getControlPoint(int ind);
        
        /// <summary>
        /// Accepts the same EFIPLine type that the getters here and the roughing Compute return, so
        /// their output can be passed straight in.
        /// </summary>
        [DispId(8)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void InitInterpolation(
            [MarshalAs(UnmanagedType.Interface)] EFIPLine PLI, 
            bool Uniforme);
        
        /// <summary>
        /// Adds two vector interfaces before the flag, with both passed as COM interface pointers.
        /// </summary>
        [DispId(9)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void InitInterpolationTangente(
            [MarshalAs(UnmanagedType.Interface)] EFIPLine PLI, 
            [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VTDebut, 
            [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VTFin, 
            bool Uniforme);
        
        /// <summary>
        /// Takes no arguments and returns an EFIPLine wrapper.
        /// </summary>
        [DispId(10)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine Decompose();
        
        /// <summary>
        /// Takes no arguments and returns an EFIPLine wrapper.
        /// </summary>
        [DispId(11)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getPolygone();
        
        /// <summary>
        /// Returns the bool straight from the server.
        /// </summary>
        [DispId(12)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern bool IsLine();
        
        /// <summary>
        /// Returns a VARIANT as object, so callers must cast it as they do with TestIntersection.
        /// </summary>
        [DispId(13)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getSplineDataArray();
    }
}
