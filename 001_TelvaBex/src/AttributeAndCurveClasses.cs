/*
 * Declares managed wrappers for COM classes: attribute stores, selection toggles, tangent holders,
 * Bézier curves, a bounding box, a polyline ray-query object, an edge-simulation object and a
 * circle. Each class is marked ComImport with a CLSID, so constructing one with new asks COM to
 * create the native object. Every extern InternalCall method has no managed body, and the runtime
 * forwards each call through the COM interfaces the class lists. Strings cross as BSTR, object
 * parameters as VARIANT, and interface-typed parameters and returns as COM interface pointers. The
 * classes connect only through those interface types: for example, the curve classes return
 * EFIPLine, which EFIBVHPLineQueryClass.Create accepts.
 */
namespace TelvaBex
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so callers reach these
    /// members through IEFIAttExtension or ELVENOAttExtension. DefaultMember("Get") together with
    /// DispId(0) on Get makes Get the default member, so a late-bound call on the object without a
    /// member name lands on Get.
    /// </summary>
    [Guid("AE13441E-CB88-4000-9E62-8D027C7F397D"), ClassInterface(ClassInterfaceType.None), DefaultMember("Get")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class ELVENOAttExtensionClass : IEFIAttExtension, ELVENOAttExtension
    {
        /// <summary>
        /// Get reports through three channels: the bool return, the integer ValueType and the Value
        /// VARIANT. Key is marshalled as a BSTR, and the runtime type of Value depends on what the
        /// native object puts into the VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0)]
        public virtual extern bool Get([In, MarshalAs(UnmanagedType.BStr)] string Key, out int ValueType, [MarshalAs(UnmanagedType.Struct)] out object Value);
        /// <summary>
        /// Set takes the type code as its own argument rather than deriving it from Value. The int
        /// and the VARIANT are sent independently, and nothing on the managed side checks that they
        /// agree.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Set([In, MarshalAs(UnmanagedType.BStr)] string Key, [In] int ValueType, [In, MarshalAs(UnmanagedType.Struct)] object Value);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Delete([In, MarshalAs(UnmanagedType.BStr)] string Key);
        /// <summary>
        /// GetAll hands back keys, type codes and values as three separate VARIANT out parameters
        /// rather than one collection, so the caller unpacks each object itself.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetAll([MarshalAs(UnmanagedType.Struct)] out object Keys, [MarshalAs(UnmanagedType.Struct)] out object Types, [MarshalAs(UnmanagedType.Struct)] out object Values);
        /// <summary>
        /// GetType(string) is an overload of object.GetType(), not a replacement. A call with no
        /// argument still returns the managed runtime type, while a call with a key goes to the COM
        /// member with DispId 4.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetType([In, MarshalAs(UnmanagedType.BStr)] string Key);
    }

    /// <summary>
    /// Only DispIds 4 and 5 are declared here. Both methods take no arguments and return nothing,
    /// so their effect can only be observed through other members of the native object.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("67A42C5C-712D-4AC2-8C12-54C3A5B5B7AA")]
    [ComImport]
    public class ELVENOAttGLSelectionClass : IEFIAttGLSelection, ELVENOAttGLSelection
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern void Enable();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void Disable();
    }

    /// <summary>
    /// Same member set and DispIds as ELVENOAttExtensionClass, but reached through the
    /// persistent-extension interfaces and a separate CLSID.
    /// </summary>
    [Guid("077090AC-2230-4B73-BFB7-7641BEEC80C7"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), DefaultMember("Get")]
    [ComImport]
    public class ELVENOAttPersistentExtensionClass : IEFIAttPersistentExtension, ELVENOAttPersistentExtension
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0)]
        public virtual extern bool Get([In, MarshalAs(UnmanagedType.BStr)] string Key, out int ValueType, [MarshalAs(UnmanagedType.Struct)] out object Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        public virtual extern bool Set([In, MarshalAs(UnmanagedType.BStr)] string Key, [In] int ValueType, [In, MarshalAs(UnmanagedType.Struct)] object Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        public virtual extern void Delete([In, MarshalAs(UnmanagedType.BStr)] string Key);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetAll([MarshalAs(UnmanagedType.Struct)] out object Keys, [MarshalAs(UnmanagedType.Struct)] out object Types, [MarshalAs(UnmanagedType.Struct)] out object Values);
        /// <summary>
        /// As in ELVENOAttExtensionClass, this GetType(string) overload leaves the parameterless
        /// object.GetType() untouched.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetType([In, MarshalAs(UnmanagedType.BStr)] string Key);
    }

    /// <summary>
    /// Retourne takes no arguments and returns nothing, so whatever it does applies to the native
    /// object in place. This differs from ELVENOCercleClass.Retourne, which returns a circle.
    /// </summary>
    [Guid("498A6EF8-5242-4D09-95FC-56FEDEB4EECE"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class ELVENOAttSWSelAreteClass : IEFIAttSWSelArete, ELVENOAttSWSelArete
    {
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Retourne();
    }

    [Guid("481366AF-6576-44B1-BF05-E05C0E739B46"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class ELVENOAttSimulationEMClass : IEFIAttSimulationEM, ELVENOAttSimulationEM
    {
        /// <summary>
        /// The tangent setters take three doubles by value, but the getters return ELVENOVecteur
        /// interface pointers. A value written as components is therefore read back as a COM object
        /// wrapped by the runtime.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        public virtual extern void setTangenteDepart(double X, double Y, double Z);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setTangenteFin(double X, double Y, double Z);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOVecteur getTangenteDepart();
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOVecteur getTangenteFin();
    }

    [Guid("BC8DF916-35EA-4295-9624-5AB290914315"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class ELVENOAttUNIWINClass : IEFIAttUNIWIN, ELVENOAttUNIWIN
    {
        /// <summary>
        /// DispId 0x11 is 17 in decimal. Copie is typed to return the ELVENOAttUNIWIN interface,
        /// not this class, so callers use the result through that interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOAttUNIWIN Copie();
    }

    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("6D184242-AA9B-4D49-B3AE-3E4DB748A6E8"), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class EFIBVHPLineQueryClass : IEFIBVHPLineQuery, EFIBVHPLineQuery
    {
        /// <summary>
        /// None of the members has a managed body, so any validation of chordalError and
        /// minSegmentLength happens on the native side or not at all.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        public virtual extern bool Create([MarshalAs(UnmanagedType.Interface)] EFIPLine pline, double chordalError, double minSegmentLength);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Clear();
        /// <summary>
        /// rayOrigin and rayDirection are VARIANTs passed by ref, so the callee may replace them
        /// and the caller's variables then hold the new values. The bool return and the intersects
        /// flag are separate outputs, followed by an edge index and two double coordinates.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern bool ClosestIntersect([MarshalAs(UnmanagedType.Struct)] ref object rayOrigin, [MarshalAs(UnmanagedType.Struct)] ref object rayDirection, double radius, out bool intersects, out int intersectedArreteIdx, out double intersectRayCoordinate, out double intersectArreteCoordinate);
    }

    /// <summary>
    /// Four of the six members return EFIPLine, so curve geometry leaves this object as a separate
    /// polyline interface. The two approximation methods take a tolerance Erreur and a minimum
    /// length lmin.
    /// </summary>
    [Guid("16C0D439-186D-4835-BE66-BFE662745967"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [ComImport]
    public class ELVENOBezier3Class : IEFIBezier3, ELVENOBezier3
    {
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        public virtual extern EFIPLine getEnveloppe();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getSegmentApproximation(double Erreur, double lmin);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern EFIPLine getArcApproximation(double Erreur, double lmin);
        /// <summary>
        /// InitBezier takes its input as a single VARIANT, so the compiler does not check the shape
        /// of V; a mismatch only surfaces when the native call runs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern void InitBezier([MarshalAs(UnmanagedType.Struct)] object V);
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getPolygone();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern bool IsLine();
    }

    /// <summary>
    /// Same creation flags as ELVENOBezier3Class: hidden in the type library but creatable.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("0665508B-E973-4D07-A63F-0D29EA4ECE00"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [ComImport]
    public class ELVENOBezierR2Class : IEFIBezierR2, ELVENOBezierR2
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getEnveloppe();
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getSegmentApproximation(double Erreur, double lmin);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getArcApproximation(double Erreur, double lmin);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void InitBezierR2([MarshalAs(UnmanagedType.Struct)] object V);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void TestMemory();
        /// <summary>
        /// InitArcHyperbole takes six interface pointers in the order Sommet, Axe, Point1, Tan1,
        /// PDepart, PFin: four ELVENOPoint and two ELVENOVecteur. Because several arguments share a
        /// type, swapping two points still compiles.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void InitArcHyperbole([MarshalAs(UnmanagedType.Interface)] ELVENOPoint Sommet, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Axe, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint Point1, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Tan1, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PDepart, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PFin);
        /// <summary>
        /// setPointControle takes four doubles, X, Y, Z and W, one more than the three-component
        /// setters elsewhere in this file.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setPointControle(double X, double Y, double Z, double W);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine getPolygone();
    }

    [TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("09E0C3A5-4A80-4F79-8CBF-F72259C94F7F"), ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class ELVENOBoxClass : IEFIBox, ELVENOBox
    {
        /// <summary>
        /// Bounds are passed as min/max pairs per axis, not as two corner points. For corners
        /// (1,2,3) and (4,5,6), the caller passes 1, 4, 2, 5, 3, 6.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        public virtual extern void Create(double xmin, double xmax, double ymin, double ymax, double zmin, double zmax);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOBox Copie();
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Add([MarshalAs(UnmanagedType.Interface)] ELVENOBox box);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        public virtual extern bool IsIn([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);
        /// <summary>
        /// Transform and TransformInverse (DispId 0x17, which is 23) both take XForm as a VARIANT,
        /// so the compiler does not check its layout.
        /// </summary>
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ToVariant();
        /// <summary>
        /// Intersect returns only a bool, while Intersection (DispId 0x11, which is 17) returns an
        /// ELVENOBox. Both take the same Strict flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10)]
        public virtual extern bool Intersect([MarshalAs(UnmanagedType.Interface)] ELVENOBox box, bool Strict);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOBox Intersection([MarshalAs(UnmanagedType.Interface)] ELVENOBox box, bool Strict);
        [DispId(0x12), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AddPoint([MarshalAs(UnmanagedType.Interface)] ELVENOPoint pt);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13)]
        public virtual extern void InitWithPoint([MarshalAs(UnmanagedType.Interface)] ELVENOPoint pt);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x17)]
        public virtual extern void TransformInverse([MarshalAs(UnmanagedType.Struct)] object XForm);
    }

    /// <summary>
    /// ComSourceInterfaces names event source interfaces in a null-separated string, here only
    /// _IEFIBrutEMEvents. Implementing _IEFIBrutEMEvents_Event lets managed code subscribe to those
    /// COM events with ordinary += handlers.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("TelvaBex._IEFIBrutEMEvents\0\0"), Guid("F24CF000-1A81-4EAC-A7C7-7BD05EADEE42")]
    [ComImport]
    public class ELVENOBrutEMClass : IEFIBrutEM, ELVENOBrutEM, _IEFIBrutEMEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        public virtual extern void InitAreteSimulation([MarshalAs(UnmanagedType.Interface)] ELVENOOutilEM OutilSimul, [MarshalAs(UnmanagedType.Interface)] ELVENOArrete AreteSimul, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VDirDepart, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VDirFin, double PasSimul);
        /// <summary>
        /// AreteSimulationStep returns everything through out parameters: the current point and
        /// direction as COM interface pointers, and ParamFin as a double.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern void AreteSimulationStep([MarshalAs(UnmanagedType.Interface)] out ELVENOPoint CurrentPoint, [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur CurrentDirection, out double ParamFin);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void UpdatePasAreteSimulation(double PasSimulation);
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void RemovePline([MarshalAs(UnmanagedType.Interface)] ELVENOOutilEM OutilSimul, [MarshalAs(UnmanagedType.Interface)] EFIPLine PlineSimul);
    }

    /// <summary>
    /// Besides the IEFICercle and ELVENOCercle members, the class implements IEFIAttributList. The
    /// four members at the end of the class carry no DispId attribute.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("1F31D728-726E-4C82-B12B-5EA3210AD148"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class ELVENOCercleClass : IEFICercle, ELVENOCercle, IEFIAttributList
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern void setNormale(double X, double Y, double Z);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void setCentre(double X, double Y, double Z);
        /// <summary>
        /// Tangente is optional with a default of 0, so a call such as Eval(0.5) sends a VARIANT
        /// holding the integer 0 for Tangente.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOPoint Eval(double T, [In, Optional, DefaultParameterValue(0), MarshalAs(UnmanagedType.Struct)] object Tangente);
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern EFIPLine Cut(int nb);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern void setDepart(double X, double Y, double Z);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        public virtual extern void Init3Points([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P1, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint P2, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint P3);
        /// <summary>
        /// MultMatrix and Translate take their argument as an unchecked VARIANT, while
        /// FacteurEchelle takes a plain double S.
        /// </summary>
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);
        [DispId(15), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void FacteurEchelle(double S);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x10)]
        public virtual extern void Translate([MarshalAs(UnmanagedType.Struct)] object T);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11)]
        public virtual extern ELVENOCercle Copie();
        /// <summary>
        /// This Retourne returns an ELVENOCercle, unlike the void Retourne of
        /// ELVENOAttSWSelAreteClass, so the two same-named members cannot be used interchangeably.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12)]
        public virtual extern ELVENOCercle Retourne();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13)]
        public virtual extern bool IsValid();
        /// <summary>
        /// Set, Get, Remove and CopieVers implement IEFIAttributList. Attributes go in as
        /// IEFIAttribut pointers and are fetched or removed by integer ID, and CopieVers takes the
        /// destination list as an interface pointer. This Get(int) is unrelated to the Get(string,
        /// ...) of the extension classes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Set([MarshalAs(UnmanagedType.Interface)] IEFIAttribut Attribut);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IEFIAttribut Get(int ID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Remove(int ID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CopieVers([MarshalAs(UnmanagedType.Interface)] IEFIAttributList AttlDest);
    }
}
