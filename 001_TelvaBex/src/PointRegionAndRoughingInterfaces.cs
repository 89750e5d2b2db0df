/*
 * Declares .NET views of dual COM interfaces for points, rectangles, regions and roughing
 * computations, so managed code can call a native implementation either early-bound through its
 * vtable or late-bound through IDispatch using the listed DispIds. No method has a managed body:
 * each is InternalCall and the runtime's COM interop forwards it, and because no method sets
 * PreserveSig, a failing HRESULT surfaces as an exception. Geometry moves between the interfaces
 * as typed interface pointers: a rectangle yields an EFIPLine, a region is initialised from one,
 * and a roughing Compute hands back an EFIPLine trajectory and an ELVENOHeightMap. Matrices,
 * arrays and other loose values cross as VARIANTs, which is what UnmanagedType.Struct means on the
 * object parameters.
 */
namespace TelvaBex
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the interface identity passed to QueryInterface, and for early-bound calls the
    /// runtime takes declaration order as vtable order, so changing the GUID or reordering,
    /// inserting or removing members breaks calls into the native object even when every DispId
    /// stays the same; the same holds for every interface below.
    /// </summary>
    [ComImport, Guid("1816CEA5-625C-4383-89B7-770081E896BD"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIPoint
    {
        /// <summary>
        /// The transform-style methods that follow return void, so any result they produce can only
        /// land in the point's own state, not in a returned value.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        void setPoint(double X, double Y, double Z);
        /// <summary>
        /// The result is typed ELVENOPoint, the same type that AngleAuSommet, Polar, AngleOX and
        /// Distance2D take, so a copy can be passed straight back into them.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOPoint Copie();
        /// <summary>
        /// Unlike Distance2D, the argument here is any object marshalled as IDispatch, so the
        /// declaration itself does not restrict what kind of object may be measured against.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall)]
        double Distance([MarshalAs(UnmanagedType.IDispatch)] object objet);
        /// <summary>
        /// Normale is optional: when a caller omits it, the default 0 is supplied and reaches the
        /// native side as a VARIANT holding the integer 0 rather than as a vector.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        double AngleAuSommet([MarshalAs(UnmanagedType.Interface)] ELVENOPoint PD, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PF, [In, Optional, DefaultParameterValue(0), MarshalAs(UnmanagedType.Struct)] object Normale);
        /// <summary>
        /// PAxe follows the same optional rule as Normale above, while the axis itself must be a
        /// typed ELVENOVecteur and alpha a plain double.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        void Rotate([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Axe, double alpha, [In, Optional, DefaultParameterValue(0), MarshalAs(UnmanagedType.Struct)] object PAxe);
        /// <summary>
        /// M crosses as a VARIANT, so the declaration places no limit on its shape or element type;
        /// Translate, Transform and TransformInverse take their argument the same way.
        /// </summary>
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall)]
        void FacteurEchelle(double S);
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall)]
        void Translate([MarshalAs(UnmanagedType.Struct)] object T);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        void Polar([MarshalAs(UnmanagedType.Interface)] ELVENOPoint PC, double angle, double rayon);
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall)]
        double AngleOX([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P2);
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall)]
        double Distance2D([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall)]
        void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);
        /// <summary>
        /// V arrives as a VARIANT and startindex as a plain 32-bit int beside it; ToVariant returns
        /// a point in VARIANT form.
        /// </summary>
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall)]
        void InitFromVariant([MarshalAs(UnmanagedType.Struct)] object V, int startindex);
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall)]
        void AddVecteur([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur V);
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall)]
        void AddAlphaVecteur(double alpha, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur V);
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall)]
        object ToVariant();
        /// <summary>
        /// Same operation slot as Transform, but the matrix is passed as ref double, which marshals
        /// as a pointer to a double instead of a VARIANT, and being ref the callee may write back
        /// through it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(20)]
        void ITransform(ref double XForm);
        /// <summary>
        /// TransformInverse and ITransformInverse mirror the Transform and ITransform pair: one
        /// takes a VARIANT, the other a double by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x15)]
        void TransformInverse([MarshalAs(UnmanagedType.Struct)] object XForm);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x16)]
        void ITransformInverse(ref double XForm);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x17)]
        void Mirror([MarshalAs(UnmanagedType.Struct)] object plane);
    }

    /// <summary>
    /// Rectangle interface; Create takes its bounds as xmin, xmax, ymin, ymax rather than min
    /// corner then max corner, so Create(0, 10, 0, 5) spans x from 0 to 10 and y from 0 to 5.
    /// </summary>
    [ComImport, Guid("76A520EA-73C2-4D6A-8A3A-EE486A6439C7"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIRect
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void Add([MarshalAs(UnmanagedType.Interface)] ELVENORect rect);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENORect Copie();
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        void Create(double xmin, double xmax, double ymin, double ymax);
        /// <summary>
        /// The bool result is marshalled as a COM VARIANT_BOOL by default on this dual interface.
        /// </summary>
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall)]
        bool IsIn([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);
        /// <summary>
        /// Produces an EFIPLine, the type that IEFIRegion.Init, In, Out and InitUsine accept, which
        /// links rectangles to regions; Z is a double and sens a raw int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine CreatePLine(double Z, int sens);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall)]
        void TransformInverse([MarshalAs(UnmanagedType.Struct)] object XForm);
    }

    /// <summary>
    /// Region interface; Init, InitCol, InitUsine and InitTrace each return an int in addition to
    /// any exception raised from a failing HRESULT, so callers have two separate result channels to
    /// check.
    /// </summary>
    [ComImport, Guid("807C55D1-3FCF-43F8-B1DE-88BDD732C04B"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIRegion
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        int Init([MarshalAs(UnmanagedType.Interface)] EFIPLine pline);
        /// <summary>
        /// Operation is passed as a raw int, so no enum in this declaration limits its range;
        /// retour comes back as an out int next to the returned ELVENORegion.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENORegion Boolean(int Operation, [MarshalAs(UnmanagedType.Interface)] ELVENORegion region2, out int retour);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        int InitCol([MarshalAs(UnmanagedType.IDispatch)] object col);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        bool IsIn([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);
        /// <summary>
        /// Returns void, so output can only come back through the object passed as Collection or
        /// through this region's own state; Out has the same shape.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        void In([MarshalAs(UnmanagedType.Interface)] EFIPLine pline, double TOL, [MarshalAs(UnmanagedType.IDispatch)] object Collection);
        /// <summary>
        /// Normale here is a typed ELVENOVecteur, unlike the optional VARIANT Normale of
        /// IEFIPoint.AngleAuSommet.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall)]
        int InitUsine([MarshalAs(UnmanagedType.Interface)] EFIPLine pline, double rayonoutil, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Normale);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        void getColPoche([MarshalAs(UnmanagedType.IDispatch)] object Collection);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        void Out([MarshalAs(UnmanagedType.Interface)] EFIPLine pline, double TOL, [MarshalAs(UnmanagedType.IDispatch)] object Collection);
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        int InitTrace([MarshalAs(UnmanagedType.IDispatch)] object objet);
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall)]
        void ToutOuvert();
        /// <summary>
        /// getColPoche and getColPocheNET both take their collection marshalled as IDispatch and
        /// differ in this declaration only by name and DispId.
        /// </summary>
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall)]
        void getColPocheNET([MarshalAs(UnmanagedType.IDispatch)] object CollectionNET);
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall)]
        void Scale(double S);
        [DispId(13), MethodImpl(MethodImplOptions.InternalCall)]
        void Translate([MarshalAs(UnmanagedType.Struct)] object T);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        void Transform([MarshalAs(UnmanagedType.Struct)] object M);
    }

    /// <summary>
    /// Rest-roughing setup: Initialize takes the part as ELVENOStaticMesh but the stock as
    /// ELVENOHeightMap, whereas IEFIRoughing takes both as meshes.
    /// </summary>
    [ComImport, Guid("D966529B-14A0-426B-9373-53F89A6FDDC7"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIRestRoughing
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        void Initialize([MarshalAs(UnmanagedType.Interface)] ELVENOStaticMesh partMesh, [MarshalAs(UnmanagedType.Interface)] ELVENOHeightMap stockHeightMap);
        /// <summary>
        /// Because roughingPlanes is a VARIANT passed by ref, the native side may replace its
        /// contents and the caller's variable holds the new value after the call returns.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetRoughingPlanes([MarshalAs(UnmanagedType.Struct)] ref object roughingPlanes);
        /// <summary>
        /// Each setter reports through a bool return as well as through exceptions, so a false
        /// result and a thrown COMException are two distinct outcomes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        bool SetRoughingOffsetParameters(double transitionOffset, double transitionTolerance, bool performSpirals);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetRoughingScanningParameters(int scheduling, int constraint);
    }

    /// <summary>
    /// Full roughing setup that keeps separate main and secondary plane sets, each with its own
    /// offset and scanning parameters, while trochoidal parameters exist only for the main set.
    /// </summary>
    [ComImport, Guid("7E2FC8FE-135F-4E2D-960A-666883A962DD"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIRoughing
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        void Initialize([MarshalAs(UnmanagedType.Interface)] ELVENOStaticMesh partMesh, [MarshalAs(UnmanagedType.Interface)] ELVENOStaticMesh stockMesh);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetRoughingPlanes([MarshalAs(UnmanagedType.Struct)] ref object mainPlanes, [MarshalAs(UnmanagedType.Struct)] ref object secondaryPlanes);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        bool SetMedialAxisRefinement(int refinement);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        bool SetMainFillingAlgorithm(int algorithm);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        bool SetMainOffsetParameters(double transitionOffset, double transitionTolerance, bool performSpirals);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetSecondaryOffsetParameters(double transitionOffset, double transitionTolerance, bool performSpirals);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetMainScanningParameters(int scheduling, int constraint);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetSecondaryScanningParameters(int scheduling, int constraint);
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetMainTrochoidalParameters(double coveringTolerance, double smoothness, bool addTransitionSegments);
        /// <summary>
        /// Plane counts go in as ints and the two point sets come back as out VARIANTs, which
        /// arrive in managed code as object and must be cast by the caller before use.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        bool GetRoughingPlanesUniform(int numMainPlanes, int numSecondaryPlanes, [MarshalAs(UnmanagedType.IDispatch)] object roughingDirection, [MarshalAs(UnmanagedType.Struct)] out object outMainRoughingPlanesPoints, [MarshalAs(UnmanagedType.Struct)] out object outSecondaryRoughingPlanesPoints);
    }

    /// <summary>
    /// Shared compute and constraint interface; Compute's bool result, int status and two out
    /// references are all separate results, and its ELVENOHeightMap output has the same type that
    /// IEFIRestRoughing.Initialize takes as stock.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), Guid("96F61907-1EB9-4E8B-81D8-EA1EEAFC4014")]
    public interface IEFIRoughingBase
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        bool Compute(bool force, [MarshalAs(UnmanagedType.Interface)] out EFIPLine trajectory, [MarshalAs(UnmanagedType.Interface)] out ELVENOHeightMap heigtMap, out int status);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetToolRadius([In] double radius);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetUpDirection([MarshalAs(UnmanagedType.IDispatch)] object upDirection, [MarshalAs(UnmanagedType.IDispatch)] object minPlanePoint);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetRoughingDirection([MarshalAs(UnmanagedType.IDispatch)] object roughingDirection);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetPartExtraThickness(double extraThickness);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        bool SetStockOffset(double Offset);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        bool SetRoughingGridLOD(int LOD);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetMaterialRemovalRefinement(int refinement);
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetWallSide(int wallSide);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        bool SetMaxErrorSampling(double maxErrorSampling);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        bool ResetConstraints();
        /// <summary>
        /// All four basis values come back through out interface references, so they are only
        /// assigned after the call returns.
        /// </summary>
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall)]
        bool GetConstraintsBasis([MarshalAs(UnmanagedType.Interface)] out ELVENOPoint origin, [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur X, [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur Y, [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur Z);
        /// <summary>
        /// The four constraint adders share their trailing parameter list; constraintType,
        /// contraintExtent and constraintBoundaryBehaviour are raw ints, and centres and directions
        /// travel as IDispatch objects.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        bool AddCircleConstraint(int constraintType, [MarshalAs(UnmanagedType.IDispatch)] object circleCenter, double circleRadius, int contraintExtent, double constraintMaxZ, int constraintBoundaryBehaviour, double constraintBoundaryOffset);
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall)]
        bool AddRectangleConstraint(int constraintType, [MarshalAs(UnmanagedType.IDispatch)] object rectangleCenter, [MarshalAs(UnmanagedType.IDispatch)] object rectangleDirection, double width, double height, int contraintExtent, double constraintMaxZ, int constraintBoundaryBehaviour, double constraintBoundaryOffset);
        /// <summary>
        /// The polyline is a VARIANT passed by ref, as is polylines2D in the next method, so the
        /// native side may alter the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        bool AddPolylineConstraint(int constraintType, [MarshalAs(UnmanagedType.Struct)] ref object polyline2D, double maxOvershoot, int contraintExtent, double constraintMaxZ, int constraintBoundaryBehaviour, double constraintBoundaryOffset);
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall)]
        bool AddPolylinesConstraint(int constraintType, [MarshalAs(UnmanagedType.Struct)] ref object polylines2D, double maxOvershoot, int contraintExtent, double constraintMaxZ, int constraintBoundaryBehaviour, double constraintBoundaryOffset);
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall)]
        bool SetTransitionOffset(double transitionOffset);
        /// <summary>
        /// Takes any object as IDispatch; the signature does not tie it to IEFIRoughingCallbacks by
        /// type, and ResetCallbacks takes no argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12)]
        bool SetCallbacks([MarshalAs(UnmanagedType.IDispatch)] object callbacks);
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall)]
        bool ResetCallbacks();
        /// <summary>
        /// On an IEFIRoughingBase-typed reference this COM member returns an int from the native
        /// object, not a System.Type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(20)]
        int GetType();
    }

    /// <summary>
    /// Callback interface with a progress report taking evaluationStep, currentSlice and numSlices,
    /// and a bool query, both dispatched by DispId.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual), Guid("0C2D6535-517F-4B31-9669-66053827317B")]
    public interface IEFIRoughingCallbacks
    {
        /// <summary>
        /// numSlices is a plain int, so code turning currentSlice and numSlices into a fraction,
        /// such as 3 of 12 giving 0.25, must handle a zero numSlices.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        void ProgressStepCallback(int evaluationStep, int currentSlice, int numSlices);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        bool StopComputeCallback();
    }
}
