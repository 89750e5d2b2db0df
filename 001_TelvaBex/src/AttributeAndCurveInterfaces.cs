#pragma warning disable 1591

namespace TelvaBex
{
    using System = global::System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System.Reflection;

    /// <summary>
    /// Keys cross as BSTRs, and each value travels with an int type code. DefaultMember("Get")
    /// together with DispId 0 makes Get the DISPID_VALUE member, so late-bound callers can invoke
    /// it without naming it. Member order must stay as declared, because reordering shifts the
    /// vtable slots that early-bound calls use.
    /// </summary>
    [Guid("AB403F05-03E3-4524-9A6B-6F415365D4AC")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [DefaultMember("Get")]
    [ComImport()]
    public interface IEFIAttExtension
    {
        /// <summary>
        /// The bool is the method's own result, sent as VARIANT_BOOL. Value comes back as a VARIANT
        /// and is converted to whatever managed type it held, so callers must cast it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0)]
        bool Get([In, MarshalAs(UnmanagedType.BStr)] string Key, out int ValueType, [MarshalAs(UnmanagedType.Struct)] out object Value);
        /// <summary>
        /// A failing HRESULT from the object is thrown as a COMException rather than returned,
        /// because PreserveSig is not set. Value's VARIANT type comes from the managed object's
        /// runtime type (an int becomes VT_I4, a double VT_R8), whatever ValueType says.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        bool Set([In, MarshalAs(UnmanagedType.BStr)] string Key, [In] int ValueType, [In, MarshalAs(UnmanagedType.Struct)] object Value);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void Delete([In, MarshalAs(UnmanagedType.BStr)] string Key);
        /// <summary>
        /// All three results are VARIANTs. A SAFEARRAY inside one arrives as a managed array, so
        /// each object has to be cast to the array or value type it carries.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void GetAll([MarshalAs(UnmanagedType.Struct)] out object Keys, [MarshalAs(UnmanagedType.Struct)] out object Types, [MarshalAs(UnmanagedType.Struct)] out object Values);
        /// <summary>
        /// Because it takes a string, this overloads object.GetType() rather than hiding it, and a
        /// call with no argument on an interface reference still resolves to object.GetType().
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        int GetType([In, MarshalAs(UnmanagedType.BStr)] string Key);
    }

    /// <summary>
    /// DispIds 4 and 5 need not start at zero or run contiguously, but they must equal the ids the
    /// object's type information reports, or late-bound calls reach another member or fail.
    /// </summary>
    [Guid("335F34C8-E545-483F-B323-D80FE1F1D412")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIAttGLSelection
    {
        /// <summary>
        /// Takes and returns nothing, so any effect lives only in the COM object's state.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void Enable();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        void Disable();
    }

    /// <summary>
    /// Same members, DispIds and default member as IEFIAttExtension, but a different Guid. The
    /// runtime treats the two as unrelated, so a cast to this one succeeds only if the object
    /// answers QueryInterface for this Guid.
    /// </summary>
    [Guid("D8E82B4B-C1F1-47D9-BA4B-BBFA2BCF2005")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [DefaultMember("Get")]
    [ComImport()]
    public interface IEFIAttPersistentExtension
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0)]
        bool Get([In, MarshalAs(UnmanagedType.BStr)] string Key, out int ValueType, [MarshalAs(UnmanagedType.Struct)] out object Value);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        bool Set([In, MarshalAs(UnmanagedType.BStr)] string Key, [In] int ValueType, [In, MarshalAs(UnmanagedType.Struct)] object Value);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void Delete([In, MarshalAs(UnmanagedType.BStr)] string Key);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void GetAll([MarshalAs(UnmanagedType.Struct)] out object Keys, [MarshalAs(UnmanagedType.Struct)] out object Types, [MarshalAs(UnmanagedType.Struct)] out object Values);
        /// <summary>
        /// Like the other GetType here, this is an overload that sits beside object.GetType()
        /// rather than replacing it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        int GetType([In, MarshalAs(UnmanagedType.BStr)] string Key);
    }

    /// <summary>
    /// FNonExtensible appears only on this interface. It marks its IDispatch side as fixed, so
    /// late-bound callers can rely on only the declared member existing.
    /// </summary>
    [Guid("46EF97EF-62C8-4FE7-AEA3-0E30B42C6E66")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible)]
    [ComImport()]
    public interface IEFIAttSWSelArete
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void Retourne();
    }

    [Guid("0C7151B8-A546-41B7-B287-807967244AAB")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIAttSimulationEM
    {
        /// <summary>
        /// The components go in as three separate doubles, while the getters below hand back an
        /// interface pointer, so reading a value back means querying the returned object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        void setTangenteDepart(double X, double Y, double Z);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        void setTangenteFin(double X, double Y, double Z);
        /// <summary>
        /// The result is wrapped for managed use, and a null COM pointer from the object becomes a
        /// managed null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOVecteur getTangenteDepart();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOVecteur getTangenteFin();
    }

    [Guid("9F92DEB0-6BD2-4466-829D-BDF94ECA91AE")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIAttUNIWIN
    {
        /// <summary>
        /// The return type is the coclass wrapper ELVENOAttUNIWIN, not the interface, so the
        /// result can be used directly without a cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOAttUNIWIN Copie();
    }

    /// <summary>
    /// Unlike the Copie members typed with a coclass wrapper, this one returns the interface
    /// itself, so the result can go straight into IEFIAttributList.Set.
    /// </summary>
    [Guid("F023BF91-1E65-4787-99F0-693D10311AC1")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIAttribut
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEFIAttribut Copie();
    }

    /// <summary>
    /// Set takes an attribute object, while Get and Remove address entries by an int ID. None of
    /// these members returns the ID that Set uses, so that mapping stays inside the COM object.
    /// </summary>
    [Guid("E0C80CC0-0F5A-4C04-A9C5-0F4D47C13AEC")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIAttributList
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        void Set([MarshalAs(UnmanagedType.Interface)] IEFIAttribut Attribut);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IEFIAttribut Get(int ID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void Remove(int ID);
        /// <summary>
        /// The destination is typed as the interface, so any object answering this Guid can be
        /// passed, not only an instance of the same class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void CopieVers([MarshalAs(UnmanagedType.Interface)] IEFIAttributList AttlDest);
    }

    [Guid("146CE69F-0270-453B-A720-15D6B6A0578D")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIBVHPLineQuery
    {
        /// <summary>
        /// The bool result reports the outcome to the caller, and a failing HRESULT instead raises
        /// a COMException.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        bool Create([MarshalAs(UnmanagedType.Interface)] EFIPLine pline, double chordalError, double minSegmentLength);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void Clear();
        /// <summary>
        /// rayOrigin and rayDirection are ref VARIANTs, so the COM side may replace the objects the
        /// caller passed in. The bool return and the out bool intersects are separate values: one
        /// is the method's result, the other is written through a pointer along with the index and
        /// both coordinates.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        bool ClosestIntersect([MarshalAs(UnmanagedType.Struct)] ref object rayOrigin, [MarshalAs(UnmanagedType.Struct)] ref object rayDirection, double radius, out bool intersects, out int intersectedArreteIdx, out double intersectRayCoordinate, out double intersectArreteCoordinate);
    }

    /// <summary>
    /// This interface shares DispIds 1 to 3 with IEFIBezierR2 for same-named members, but
    /// getPolygone is 5 here and 8 there. A cached DispId must therefore not be reused across the
    /// two.
    /// </summary>
    [Guid("787F7838-7612-457B-9DD5-EC0EB88BB160")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIBezier3
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getEnveloppe();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getSegmentApproximation(double Erreur, double lmin);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getArcApproximation(double Erreur, double lmin);
        /// <summary>
        /// V is one VARIANT, so a managed array crosses as a SAFEARRAY of its element type; for
        /// example, a double[] becomes VT_ARRAY|VT_R8.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void InitBezier([MarshalAs(UnmanagedType.Struct)] object V);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getPolygone();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        bool IsLine();
    }

    [Guid("31E0BA3A-7F07-4966-9B1A-227C42A3C28F")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIBezierR2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getEnveloppe();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getSegmentApproximation(double Erreur, double lmin);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getArcApproximation(double Erreur, double lmin);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void InitBezierR2([MarshalAs(UnmanagedType.Struct)] object V);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        void TestMemory();
        /// <summary>
        /// Each wrapper's underlying COM pointer is passed, and a managed null becomes a null
        /// pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        void InitArcHyperbole([MarshalAs(UnmanagedType.Interface)] ELVENOPoint Sommet, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Axe, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint Point1, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Tan1, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PDepart, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PFin);
        /// <summary>
        /// All four coordinates are passed by value as doubles, and nothing is returned to confirm
        /// the change.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        void setPointControle(double X, double Y, double Z, double W);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getPolygone();
    }

    /// <summary>
    /// DispIds here have gaps (1, 8, 9, 13 to 19, 23), and each must match the type information
    /// exactly. The vtable order still follows the declaration order.
    /// </summary>
    [Guid("C55552CD-F857-4A7D-8FEA-FEC98D6CB0CF")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIBox
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        void Create(double xmin, double xmax, double ymin, double ymax, double zmin, double zmax);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOBox Copie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        void Add([MarshalAs(UnmanagedType.Interface)] ELVENOBox box);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        bool IsIn([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);
        /// <summary>
        /// XForm is a VARIANT, so its managed type decides what crosses. TransformInverse takes the
        /// same kind of argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);
        /// <summary>
        /// The VARIANT result is converted to a managed object whose runtime type depends on what
        /// the COM side put in it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object ToVariant();
        /// <summary>
        /// Strict is sent as VARIANT_BOOL, with true as -1 and false as 0. The same holds for
        /// Intersection below.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        bool Intersect([MarshalAs(UnmanagedType.Interface)] ELVENOBox box, bool Strict);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOBox Intersection([MarshalAs(UnmanagedType.Interface)] ELVENOBox box, bool Strict);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(18)]
        void AddPoint([MarshalAs(UnmanagedType.Interface)] ELVENOPoint pt);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(19)]
        void InitWithPoint([MarshalAs(UnmanagedType.Interface)] ELVENOPoint pt);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(23)]
        void TransformInverse([MarshalAs(UnmanagedType.Struct)] object XForm);
    }

    /// <summary>
    /// Three of the four members take simulation values as interface pointers or doubles.
    /// </summary>
    [Guid("91B56B06-12EF-4EC2-97D9-694FD210E48E")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFIBrutEM
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        void InitAreteSimulation([MarshalAs(UnmanagedType.Interface)] ELVENOOutilEM OutilSimul, [MarshalAs(UnmanagedType.Interface)] ELVENOArrete AreteSimul, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VDirDepart, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VDirFin, double PasSimul);
        /// <summary>
        /// Point, direction and ParamFin are all assigned by the COM side when the call returns.
        /// The first two are fresh wrappers around the pointers it hands back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        void AreteSimulationStep([MarshalAs(UnmanagedType.Interface)] out ELVENOPoint CurrentPoint, [MarshalAs(UnmanagedType.Interface)] out ELVENOVecteur CurrentDirection, out double ParamFin);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        void UpdatePasAreteSimulation(double PasSimulation);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        void RemovePline([MarshalAs(UnmanagedType.Interface)] ELVENOOutilEM OutilSimul, [MarshalAs(UnmanagedType.Interface)] EFIPLine PlineSimul);
    }

    [Guid("D085D9B8-78FB-4A61-8A7C-B3837095CCC3")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IEFICercle
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        void setNormale(double X, double Y, double Z);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        void setCentre(double X, double Y, double Z);
        /// <summary>
        /// Tangente is optional. When it is omitted, C# supplies the boxed int 0 from
        /// DefaultParameterValue, so the object receives a VT_I4 zero VARIANT rather than an empty
        /// or missing one.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOPoint Eval(double T, [MarshalAs(UnmanagedType.Struct), In, Optional, DefaultParameterValue(0)] object Tangente);
        /// <summary>
        /// nb crosses as a 32-bit int, and the result is a new wrapper around the returned pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine Cut(int nb);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        void setDepart(double X, double Y, double Z);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        void Init3Points([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P1, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint P2, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint P3);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        void FacteurEchelle(double S);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        void Translate([MarshalAs(UnmanagedType.Struct)] object T);
        /// <summary>
        /// Copie and Retourne both return the coclass-typed ELVENOCercle, so their results need no
        /// cast to use this interface's members.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOCercle Copie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(18)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOCercle Retourne();
        /// <summary>
        /// The answer is computed by the COM object and sent as VARIANT_BOOL, converted here to
        /// bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(19)]
        bool IsValid();
    }
}
