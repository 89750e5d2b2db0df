/*
 * Declares the dual COM interfaces through which managed code calls into a native geometry library
 * covering coordinate systems, lines, NURBS and splines, tools, body meshing and vectors. Every
 * method here is marked InternalCall, so it has no managed body: the runtime forwards the call to
 * the COM object, either through the vtable or, for late-bound callers, through IDispatch with the
 * given DispId. Arguments cross as typed interface pointers for the ELVENO and EFIPLine types, as
 * IDispatch for loosely typed objects and collections, and as VARIANTs (UnmanagedType.Struct) for
 * arrays, planes and matrices. Objects returned by one interface, such as the EFIPLine from an
 * approximation, feed into methods of another. The two event interfaces and their _Event
 * companions declare no members.
 */
namespace TelvaBex
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    // The dispatch interfaces that only their coclasses name, with the members each class implements,
    // in its order, with its DispIds and marshalling. Their IIDs are not in the sources: each carries
    // one of its own.

    [ComImport, Guid("1DE78F06-E342-4187-A9A8-B1919893D0E8"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFICodageAttribut
    {
    }

    /// <summary>
    /// The three setters each take a plain X, Y, Z triple of doubles rather than a point or vector
    /// object. Copie sits at DispId 31 after 1 to 3, and late-bound callers dispatch on these exact
    /// numbers, so none of them can be renumbered.
    /// </summary>
    [ComImport, Guid("7CB1FDFB-482A-4F08-AF73-936F41E91AD5"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFICoordSys
    {
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void setOrigine(double X, double Y, double Z);
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        void setOx(double X, double Y, double Z);
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void setOz(double X, double Y, double Z);
        /// <summary>
        /// Because the return is marshalled as UnmanagedType.Interface, the caller receives a typed
        /// ELVENOCoordSys wrapper rather than a bare IDispatch object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ELVENOCoordSys Copie();
    }

    /// <summary>
    /// DispIds here start at 3 and run to 17 without gaps. The line can be set up from two points,
    /// from a start triple plus a direction triple, or from two planes.
    /// </summary>
    [ComImport, Guid("09EC2FE9-263D-4548-858D-7CB57EC50889"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIDroite
    {
        /// <summary>
        /// Both points cross as typed ELVENOPoint interface pointers. A caller therefore has to
        /// hold objects of that interface, since an arbitrary IDispatch object will not do.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void Init2Points([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint PointDepart, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint PointFin);
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        void setDepart(double X, double Y, double Z);
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        void setDirecteur(double X, double Y, double Z);
        /// <summary>
        /// Both arguments are declared as IDispatch, so any automation object can be passed. The
        /// method returns void, so any result has to come back through the objects that were passed
        /// in.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        void Intersection([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object objet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Collection);
        /// <summary>
        /// Takes two points, while Bissectrice takes three, with the first point listed ahead of
        /// the pair.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        void Mediatrice([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint Pt1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint Pt2);
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        void Bissectrice([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint pt, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint Pt1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint Pt2);
        /// <summary>
        /// The bool result of IsOn and ADroite2D crosses COM as a VARIANT_BOOL, which is the
        /// default for bool in COM interop, and arrives in managed code as a plain bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        bool IsOn([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint P);
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        bool ADroite2D([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint P);
        /// <summary>
        /// The polyline to cut crosses as a typed EFIPLine pointer, while ColPLine is a loosely
        /// typed IDispatch object. Since the return is void, output can only come through ColPLine.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        void Decoupe([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] EFIPLine PL, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object ColPLine);
        /// <summary>
        /// Strict is an ordinary bool flag that sits between the EFIPLine and the IDispatch
        /// collection, so argument order matters for late-bound callers that pass arguments by
        /// position.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        void In([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] EFIPLine PL2, bool Strict, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object col);
        /// <summary>
        /// Plan is a VARIANT, so the caller passes a boxed value such as an array, while the result
        /// comes back as a typed ELVENODroite pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ELVENODroite ProjectionSurPlan([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Plan);
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        ELVENODroite Copie();
        /// <summary>
        /// Eval2D takes a single X coordinate and returns a double directly, with no COM object
        /// involved.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        double Eval2D(double X);
        /// <summary>
        /// fichier is marshalled as a BSTR, so the managed string is copied into a COM string for
        /// the call, alongside an int couleur and a double longueur.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        void ToAutocad3D([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string fichier, int couleur, double longueur);
        /// <summary>
        /// Unlike Init2Points, this initialiser reports its outcome as a bool, and both planes
        /// cross as VARIANTs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        bool Init2Planes([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object plan1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object plan2);
    }

    /// <summary>
    /// Both initialisers take the data as one VARIANT plus the Nurbs2D flag, and InitNurbstdtf also
    /// takes the td and tf doubles. The four getters return EFIPLine, which declares no members
    /// here, so their results can only be handed on to methods that accept an EFIPLine.
    /// </summary>
    [ComImport, Guid("5F051692-0F88-4C37-A785-C66883D7AE0D"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFINurbs
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        bool InitNurbs([MarshalAs(UnmanagedType.Struct)] object V, bool Nurbs2D);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        bool InitNurbstdtf([MarshalAs(UnmanagedType.Struct)] object V, bool Nurbs2D, double td, double tf);
        /// <summary>
        /// Erreur and lmin are passed as plain doubles and appear in the same order here and in
        /// getArcApproximation, as well as in the matching pair on IEFISpline3.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getSegmentApproximation(double Erreur, double lmin);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getArcApproximation(double Erreur, double lmin);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getEnveloppe();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getPolygone();
    }

    /// <summary>
    /// InitOutil takes its tool argument as IDispatch and returns a bool. The other three members
    /// take an ELVENOArrete and return either an EFIPLine or an ELVENOMesh.
    /// </summary>
    [ComImport, Guid("393E639A-465D-4805-AC54-289F06B1DEA6"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIOutilEM
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        bool InitOutil([MarshalAs(UnmanagedType.IDispatch)] object ELVENOOutil);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine TraceTournage([MarshalAs(UnmanagedType.Interface)] ELVENOArrete ArrDeplacement);
        /// <summary>
        /// The milling variant takes two ELVENOVecteur pointers, VD and VF, in addition to the
        /// ELVENOArrete, while VolumeDeplaceTournage takes the ELVENOArrete alone.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOMesh VolumeDeplaceFraisage([MarshalAs(UnmanagedType.Interface)] ELVENOArrete ArrDeplacement, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VD, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VF);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOMesh VolumeDeplaceTournage([MarshalAs(UnmanagedType.Interface)] ELVENOArrete ArrDeplacement);
    }

    /// <summary>
    /// DispId 3 does not appear in this interface. LoadBody2 repeats the LoadBody parameters after
    /// an extra IDispatch document argument, with the same Erreur, AngleErreur and UseHighQuality
    /// values in the same order.
    /// </summary>
    [ComImport, Guid("AC4ACF2E-5E95-4DD5-ADC4-553EF37BE85E"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFISWBodyMesh
    {
        [DispId(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void LoadBody( [MarshalAs(UnmanagedType.IDispatch)] object pBody, double Erreur, double AngleErreur, bool UseHighQuality);
        /// <summary>
        /// VSelection crosses as a VARIANT, so a managed array has to be passed boxed as object;
        /// Append is a separate bool flag.
        /// </summary>
        [DispId(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Selection( [MarshalAs(UnmanagedType.Struct)] object VSelection, bool Append);
        [DispId(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void LoadBody2( [MarshalAs(UnmanagedType.IDispatch)] object pMDoc, [MarshalAs(UnmanagedType.IDispatch)] object pBody, double Erreur, double AngleErreur, bool UseHighQuality);
        /// <summary>
        /// Position, A and C are plain doubles. Set3XRDirection takes only A and C, and
        /// Set3XRSectionPosition takes only Position.
        /// </summary>
        [DispId(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetSectionPosition(double Position, double A, double C);
        [DispId(6)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Set3XRDirection(double A, double C);
        [DispId(7)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Set3XRSectionPosition(double Position);
    }

    /// <summary>
    /// The spline can be set up from a VARIANT of data, from that VARIANT plus a td and tf pair, or
    /// by interpolating an EFIPLine, optionally with start and end tangent vectors. The remaining
    /// members read results back as EFIPLine, ELVENOPoint, bool or VARIANT values.
    /// </summary>
    [ComImport, Guid("940B8B37-C47D-42DA-A7B7-9884EF36C36D"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFISpline3
    {
        [DispId(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void InitSpline([MarshalAs(UnmanagedType.Struct)] object V);
        [DispId(2)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getSegmentApproximation(double Erreur, double lmin);
        [DispId(3)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getEnveloppe();
        /// <summary>
        /// The result is returned as a VARIANT typed as object, so the caller has to cast it to
        /// whatever the native side puts in it.
        /// </summary>
        [DispId(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object TestIntersection();
        [DispId(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getArcApproximation(double Erreur, double lmin);
        [DispId(6)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void InitSplinetdtf( [MarshalAs(UnmanagedType.Struct)] object V, double td, double tf);
        /// <summary>
        /// ind is a plain int index, and the control point comes back as a typed ELVENOPoint
        /// pointer.
        /// </summary>
        [DispId(7)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOPoint getControlPoint(int ind);
        [DispId(8)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void InitInterpolation( [MarshalAs(UnmanagedType.Interface)] EFIPLine PLI, bool Uniforme);
        /// <summary>
        /// VTDebut and VTFin are typed ELVENOVecteur pointers, and Uniforme is the same flag that
        /// InitInterpolation takes.
        /// </summary>
        [DispId(9)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void InitInterpolationTangente( [MarshalAs(UnmanagedType.Interface)] EFIPLine PLI, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VTDebut, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VTFin, bool Uniforme);
        [DispId(10)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine Decompose();
        [DispId(11)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getPolygone();
        [DispId(12)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        bool IsLine();
        /// <summary>
        /// Like TestIntersection, this returns its data as an untyped VARIANT that the caller has
        /// to unbox.
        /// </summary>
        [DispId(13)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getSplineDataArray();
    }

    /// <summary>
    /// DispIds start at 4 and jump from 17 to 21, and late-bound callers depend on these exact
    /// numbers.
    /// </summary>
    [ComImport, Guid("52BCBDE3-018F-46A4-B2F2-8E9EC1E5F86A"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIVecteur
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void setVecteur(double X, double Y, double Z);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOVecteur Copie();
        /// <summary>
        /// Vect returns a new ELVENOVecteur pointer, whereas Scal returns a double; both take the
        /// second vector as a typed interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOVecteur Vect([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur V2);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        double Scal([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur V2);
        /// <summary>
        /// C and A are ref doubles, so each crosses as a pointer and the native side can write into
        /// the caller's variables. C# requires both to be assigned before the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        void getCA(ref double C, ref double A);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        void Rotate([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Axe, double alpha);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        void Normalise();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        void Init([MarshalAs(UnmanagedType.Interface)] ELVENOPoint PD, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PF);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        double Norme();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        void FacteurEchelle(double S);
        /// <summary>
        /// InBase and RetourBase take C and A in the same order in which getCA writes them, and
        /// each returns an ELVENOVecteur.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOVecteur InBase(double C, double A);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOVecteur RetourBase(double C, double A);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        double AngleOX();
        /// <summary>
        /// Transform takes XForm as a VARIANT, whereas ITransform takes a ref double, which crosses
        /// as a pointer to a double. TransformInverse and ITransformInverse repeat the same split.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(21)]
        void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);
        /// <summary>
        /// InitFromVariant reads from V starting at startindex, and ToVariant returns the vector's
        /// data as a VARIANT object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(22)]
        void InitFromVariant([MarshalAs(UnmanagedType.Struct)] object V, int startindex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(23)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ToVariant();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(24)]
        void ITransform(ref double XForm);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(25)]
        void TransformInverse([MarshalAs(UnmanagedType.Struct)] object XForm);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(26)]
        void ITransformInverse(ref double XForm);
        /// <summary>
        /// The plane crosses as a VARIANT, just like Plan in IEFIDroite.ProjectionSurPlan.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(27)]
        void Mirror([MarshalAs(UnmanagedType.Struct)] object plane);
    }

    /// <summary>
    /// The polyline the kernel hands back; no member of it is called here.
    /// </summary>
    [ComImport, Guid("C038ECF8-33CA-4129-AC66-78B0346C308F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface EFIPLine
    {
    }

    /// <summary>
    /// Source interface of the coclass that names it in ComSourceInterfaces; its sink helper declares
    /// no handlers, and neither does it.
    /// </summary>
    [ComImport, Guid("E183B74D-A0CB-4A4F-9E45-0E4A65C7534F"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _IEFIOutilEMEvents
    {
    }

    /// <summary>
    /// ComVisible(false) keeps this companion interface out of COM, and it declares no events to
    /// subscribe to.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _IEFIOutilEMEvents_Event
    {
    }

    /// <summary>
    /// Source interface of the coclass that names it in ComSourceInterfaces; its sink helper declares
    /// no handlers, and neither does it.
    /// </summary>
    [ComImport, Guid("35FD0F27-F8C2-40EC-9C87-697BB10DDAD9"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _IEFIBrutEMEvents
    {
    }

    /// <summary>
    /// Like the tool events companion above, this interface is hidden from COM and declares no
    /// members.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _IEFIBrutEMEvents_Event
    {
    }
}
