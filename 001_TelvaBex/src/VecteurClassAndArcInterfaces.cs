/*
 * Declares .NET bindings for COM components and holds no C# logic. The runtime forwards every
 * member to a registered COM server and converts each argument as its attribute says: Interface
 * becomes a COM interface pointer, Struct becomes a VARIANT, and IDispatch becomes an IDispatch
 * pointer. ELVENOVecteurClass is the only creatable type. The dual interfaces IEFIArc through
 * IEFIArrete describe objects that the server hands out. Results pass between these types as
 * interface references, such as ELVENOPoint arguments and EFIPLine returns.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace TelvaBex
{
    /// <summary>
    /// ComImport with this Guid means that `new ELVENOVecteurClass()` activates the COM class with
    /// this class id rather than building a managed object, and FCanCreate marks it as creatable.
    /// ClassInterface None generates no class interface, so COM callers see only the three listed
    /// interfaces.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("B74CCEE8-DC14-4865-B43F-911698CFA4C4")]
    [ClassInterface(ClassInterfaceType.None)]
    public class ELVENOVecteurClass : IEFIVecteur, ELVENOVecteur, IEFIAttributList
    {
        /// <summary>
        /// Each member is an extern InternalCall with no body, and the runtime supplies a stub that
        /// forwards the call to the COM object. The DispId must match the server's type library,
        /// because late-bound callers reach the member by that number and not by its name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void setVecteur(double X, double Y, double Z);

        /// <summary>
        /// The server returns an interface pointer, and the runtime wraps it in a runtime callable
        /// wrapper before handing it back as ELVENOVecteur.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOVecteur Copie();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOVecteur Vect([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur V2);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern double Scal([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur V2);

        /// <summary>
        /// C and A are passed as pointers to the caller's doubles, so the server's writes land in
        /// the caller's variables. C# requires both to be definitely assigned before the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(8)]
        public virtual extern void getCA(ref double C, ref double A);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern void Rotate([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Axe, double alpha);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        public virtual extern void Normalise();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern void Init([MarshalAs(UnmanagedType.Interface)] ELVENOPoint PD, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PF);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(12)]
        public virtual extern double Norme();

        /// <summary>
        /// A .NET array passed as M crosses as a SAFEARRAY inside a VARIANT. The layout it must
        /// have is fixed by the COM server, not by this declaration.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(14)]
        public virtual extern void FacteurEchelle(double S);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(15)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOVecteur InBase(double C, double A);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(16)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOVecteur RetourBase(double C, double A);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(17)]
        public virtual extern double AngleOX();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(21)]
        public virtual extern void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);

        /// <summary>
        /// V crosses as a VARIANT and startindex as a 32-bit int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(22)]
        public virtual extern void InitFromVariant([MarshalAs(UnmanagedType.Struct)] object V, int startindex);

        /// <summary>
        /// The VARIANT result is converted back to a .NET object, so a SAFEARRAY in it arrives as a
        /// .NET array.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(23)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object ToVariant();

        /// <summary>
        /// Unlike Transform, which takes a VARIANT, XForm here crosses as a pointer to a single
        /// double variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(24)]
        public virtual extern void ITransform(ref double XForm);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(25)]
        public virtual extern void TransformInverse([MarshalAs(UnmanagedType.Struct)] object XForm);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(26)]
        public virtual extern void ITransformInverse(ref double XForm);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(27)]
        public virtual extern void Mirror([MarshalAs(UnmanagedType.Struct)] object plane);

        /// <summary>
        /// No DispId appears here. The member is matched by name and signature to IEFIAttributList,
        /// whose declaration carries the dispatch information.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Set([MarshalAs(UnmanagedType.Interface)] IEFIAttribut Attribut);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IEFIAttribut Get(int ID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Remove(int ID);

        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CopieVers([MarshalAs(UnmanagedType.Interface)] IEFIAttributList AttlDest);
    }

    /// <summary>
    /// A dual interface is called through its vtable when early-bound, with slots taken in
    /// declaration order. Members must therefore stay in the type library's order. Reordering or
    /// inserting members here would make calls land on the wrong server method, while late-bound
    /// callers go by DispId instead.
    /// </summary>
    [ComImport]
    [Guid("8ECD4F49-701A-42E9-8338-CC830F18CAB1")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IEFIArc
    {
        [DispId(3)]
        void setCentre(double X, double Y, double Z);

        [DispId(4)]
        void setNormale(double X, double Y, double Z);

        /// <summary>
        /// The int result is whatever status the server reports, and its meaning is not fixed by
        /// this declaration.
        /// </summary>
        [DispId(6)]
        int Init3Points([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P1, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint P2, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint P3);
    }

    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [Guid("B90AE3BB-A804-4CD5-9D83-E01E1F5B1189")]
    public interface IEFIArcEllipse
    {
        [DispId(1)]
        void InitArcEllipse([MarshalAs(UnmanagedType.Struct)] object V);

        /// <summary>
        /// Both tolerances cross as plain doubles, and the result comes back as an EFIPLine
        /// interface reference.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getSegmentApproximation(double Erreur, double lmin);

        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getArcApproximation(double Erreur, double lmin);

        /// <summary>
        /// The five points cross as interface pointers in this order, followed by sens as a double,
        /// so argument order must match the server's signature exactly.
        /// </summary>
        [DispId(4)]
        void InitArcEllipse2([MarshalAs(UnmanagedType.Interface)] ELVENOPoint Depart, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint Fin, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint Centre, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint Major, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint Minor, double sens);

        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getEllipseDataArray();
    }

    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport]
    [Guid("4EA16506-2214-4927-BA89-D73AE659DA6D")]
    public interface IEFIArcHelice
    {
        [DispId(4)]
        void setCentre(double X, double Y, double Z);

        [DispId(5)]
        void setNormale(double X, double Y, double Z);

        /// <summary>
        /// Type crosses as a 32-bit int and rayonoutil as a double, after the two doubles shared
        /// with ApproximationCentreOutil.
        /// </summary>
        [DispId(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine ApproximationContournage(double Erreur, double lmin, int Type, double rayonoutil);

        [DispId(9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine ApproximationCentreOutil(double Erreur, double lmin);
    }

    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [Guid("717875FF-958C-44A1-977F-3C710D2BA1F8")]
    public interface IEFIArcParabole
    {
        [DispId(1)]
        void InitArcParabole([MarshalAs(UnmanagedType.Struct)] object V);

        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getSegmentApproximation(double Erreur, double lmin);

        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getArcApproximation(double Erreur, double lmin);

        [DispId(4)]
        void InitArcParabole2([MarshalAs(UnmanagedType.Interface)] ELVENOPoint Depart, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint Fin, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint Apex, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint Focal);

        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getParaboleDataArray();
    }

    [ComImport]
    [Guid("E5FDDD46-6585-4E55-8633-4C8E631064A4")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IEFIAreteCercle
    {
        [DispId(1)]
        void setCentre(double X, double Y, double Z);

        [DispId(2)]
        void setNormale(double X, double Y, double Z);

        [DispId(4)]
        void Init3Points([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P1, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint P2, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint P3);

        /// <summary>
        /// nb crosses as a 32-bit int, and the server returns the result as an EFIPLine reference.
        /// </summary>
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine Cut(int nb);

        [DispId(8)]
        void Debug();

        /// <summary>
        /// In COM interop a bool return defaults to VARIANT_BOOL, so the server's -1 or 0 becomes
        /// true or false.
        /// </summary>
        [DispId(9)]
        bool InitApproximation([MarshalAs(UnmanagedType.Interface)] EFIPLine PL);

        /// <summary>
        /// VN and PC cross as interface pointers, and R crosses as a double.
        /// </summary>
        [DispId(10)]
        void InitNormaleCentreRayon([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur VN, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PC, double R);
    }

    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [Guid("64DED062-13FD-43B5-B4BF-B96A055FCE4F")]
    public interface IEFIArrete
    {
        /// <summary>
        /// Type crosses as a 32-bit int, and the accepted values are set by the server.
        /// </summary>
        [DispId(5)]
        void ChangeType(int Type);

        [DispId(8)]
        void setDepart(double X, double Y, double Z);

        [DispId(9)]
        void setFin(double X, double Y, double Z);

        [DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOArrete Copie();

        [DispId(12)]
        bool IsOn([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);

        /// <summary>
        /// Both arguments are marshalled as IDispatch, so the compiler accepts any automation
        /// object. Whether a given object type is accepted is checked only by the server at run
        /// time.
        /// </summary>
        [DispId(13)]
        void Intersection([MarshalAs(UnmanagedType.IDispatch)] object objet, [MarshalAs(UnmanagedType.IDispatch)] object Collection);

        [DispId(14)]
        void Insere([MarshalAs(UnmanagedType.IDispatch)] object objet);

        [DispId(15)]
        double getAngleSommet([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);

        [DispId(16)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOVecteur getNormale();

        [DispId(18)]
        void Init([MarshalAs(UnmanagedType.Struct)] object V);

        /// <summary>
        /// Tangente and DeriveSeconde are optional. When omitted, each crosses as a VARIANT holding
        /// the integer 0, not as an absent argument.
        /// </summary>
        [DispId(19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOPoint Eval(double T, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] [DefaultParameterValue(0)] object Tangente, [Optional] [In] [MarshalAs(UnmanagedType.Struct)] [DefaultParameterValue(0)] object DeriveSeconde);

        [DispId(20)]
        double getLongueur();

        /// <summary>
        /// Omitting PAxe sends a VARIANT holding 0 in its place, in the same way as Eval's optional
        /// arguments.
        /// </summary>
        [DispId(21)]
        void Rotate([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Axe, double alpha, [MarshalAs(UnmanagedType.Struct)] [In] [Optional] [DefaultParameterValue(0)] object PAxe);

        [DispId(22)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine getApproximation();

        [DispId(23)]
        void Retourne();

        [DispId(24)]
        void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);

        [DispId(25)]
        void Translate([MarshalAs(UnmanagedType.Struct)] object T);

        [DispId(26)]
        void FacteurEchelle(double S);

        /// <summary>
        /// P crosses as an ELVENOPoint interface pointer, and the double result comes straight from
        /// the server.
        /// </summary>
        [DispId(27)]
        double Parametre([MarshalAs(UnmanagedType.Interface)] ELVENOPoint P);

        [DispId(28)]
        bool IsValid();

        [DispId(29)]
        void Debug();

        [DispId(30)]
        void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);

        [DispId(31)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOPoint PlusLoinDirection([MarshalAs(UnmanagedType.Interface)] ELVENOVecteur Direction);

        [DispId(33)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine SegmenteTout(double Pas);

        [DispId(34)]
        [return: MarshalAs(UnmanagedType.Interface)]
        EFIPLine SegmenteTournage(double Erreur);

        /// <summary>
        /// Arete crosses as an interface pointer, and the VARIANT_BOOL result converts to a .NET
        /// bool.
        /// </summary>
        [DispId(35)]
        bool IsSame([MarshalAs(UnmanagedType.Interface)] ELVENOArrete Arete);

        [DispId(36)]
        void InsereParametre(double T);

        [DispId(37)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOArrete Offset(double decalage);

        /// <summary>
        /// VN is marked In and Out by reference, so the server may replace the object the caller's
        /// variable points to. After the call, the caller's variable holds whatever reference the
        /// server wrote back.
        /// </summary>
        [DispId(38)]
        bool IsPlane([MarshalAs(UnmanagedType.Interface)] [In] [Out] ref ELVENOVecteur VN);

        /// <summary>
        /// Plan crosses as a VARIANT, as do the Mirror and TransformInverse arguments below.
        /// </summary>
        [DispId(39)]
        void ProjectOnPlane([MarshalAs(UnmanagedType.Struct)] object Plan);

        [DispId(40)]
        void Mirror([MarshalAs(UnmanagedType.Struct)] object plane);

        [DispId(41)]
        void TransformInverse([MarshalAs(UnmanagedType.Struct)] object XForm);
    }
}
