/*
 * Declares managed wrappers for COM coclasses that model arcs, ellipse and parabola arcs, helices,
 * circular edges and edges, plus two event sink helper types. Each ComImport class carries a CLSID
 * in its Guid attribute, so constructing it with new asks COM to create that coclass. Each extern
 * method has no managed body; the runtime forwards the call to the COM object through one of the
 * interfaces the class lists. DispId values are the dispatch identifiers that late-bound IDispatch
 * callers use. MarshalAs chooses how each argument crosses: Struct is a VARIANT, Interface is an
 * interface pointer, IDispatch is a dispatch pointer.
 */
namespace TelvaBex
{
    using System;
    using System.Runtime.InteropServices;
    /// <summary>
    /// ClassInterfaceType.None means no class interface is generated, so COM sees this type only
    /// through _IEFIOutilEMEvents; FHidden hides it from type library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IEFIOutilEMEvents_SinkHelper : _IEFIOutilEMEvents
    {
        /// <summary>
        /// Public and writable so code outside the class can store a cookie value here; the
        /// constructor starts it at 0.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in this assembly can create the helper.
        /// </summary>
        internal _IEFIOutilEMEvents_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }

    /// <summary>
    /// Same pattern as the helper above; the two differ only in the event interface they implement.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IEFIBrutEMEvents_SinkHelper : _IEFIBrutEMEvents
    {
        public int m_dwCookie;

        internal _IEFIBrutEMEvents_SinkHelper()
        {
            m_dwCookie = 0;
        }
    }

    /// <summary>
    /// new ELVENOArcClass() creates the COM object registered under this CLSID, and creation throws
    /// a COMException if that class is not registered. The class is not sealed and its methods are
    /// virtual.
    /// </summary>
    [ComImport]
    [Guid("C217AAC6-C6F2-422E-BD81-C1E67C78C942")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    public class ELVENOArcClass : IEFIArc, ELVENOArc
    {
        /// <summary>
        /// The three coordinates are passed by value as doubles; late-bound callers reach this
        /// method as dispatch identifier 3.
        /// </summary>
        [DispId(3)]
        public extern virtual void setCentre(
           double X, double Y, double Z);

        [DispId(4)]
        public extern virtual void setNormale(
           double X, double Y, double Z);

        /// <summary>
        /// Each point goes as an interface pointer. This variant returns an int, while the
        /// same-named method on ELVENOAreteCercleClass returns nothing; the COM object decides what
        /// the int means.
        /// </summary>
        [DispId(6)]
        public extern virtual int Init3Points(
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint P1,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint P2,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint P3);
    }

    [ComImport]
    [Guid("C4296986-37E8-4142-99F6-B9325D491AE2")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    public class ELVENOArcEllipseClass : IEFIArcEllipse, ELVENOArcEllipse
    {
        /// <summary>
        /// V is marshaled as a VARIANT, so a boxed scalar or an array can be passed; which shapes
        /// are accepted is up to the COM object.
        /// </summary>
        [DispId(1)]
        public extern virtual void InitArcEllipse(
            [In, MarshalAs(UnmanagedType.Struct)]
            Object V);

        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper typed as
        /// EFIPLine.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine getSegmentApproximation(
                    [In]
            double Erreur,
                    [In]
            double lmin);

        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine getArcApproximation(
                    [In]
            double Erreur,
                    [In]
            double lmin);

        /// <summary>
        /// [In] means only the references are sent: the caller's variables are never reassigned,
        /// though the point objects can still be changed through their interfaces.
        /// </summary>
        [DispId(4)]
        public extern virtual void InitArcEllipse2(
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint Depart,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint Fin,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint Centre,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint Major,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint Minor,
                    [In]
            double sens);

        /// <summary>
        /// The VARIANT result arrives as object, and a VARIANT array arrives as a managed array, so
        /// callers must cast it.
        /// </summary>
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public extern virtual Object getEllipseDataArray();
    }

    [ComImport]
    [Guid("8975F9E9-669E-4381-AA35-1956E99615B1")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    public class ELVENOArcHeliceClass : IEFIArcHelice, ELVENOArcHelice
    {
        /// <summary>
        /// Same signature as setCentre on ELVENOArcClass, but here the dispatch identifier is 4;
        /// dispatch identifiers are per interface, so late-bound callers must use these numbers.
        /// </summary>
        [DispId(4)]
        public extern virtual void setCentre(
           double X, double Y, double Z);

        [DispId(5)]
        public extern virtual void setNormale(
           double X, double Y, double Z);

        /// <summary>
        /// Type and rayonoutil travel by value next to the two doubles; the result is wrapped as
        /// EFIPLine.
        /// </summary>
        [DispId(7)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine ApproximationContournage(
                        [In]
            double Erreur,
                        [In]
            double lmin,
                        [In]
            int Type,
                        [In]
            double rayonoutil);

        /// <summary>
        /// Takes only the two doubles, unlike ApproximationContournage above.
        /// </summary>
        [DispId(9)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine ApproximationCentreOutil(
                    [In]
            double Erreur,
                    [In]
            double lmin);
    }

    /// <summary>
    /// Laid out like ELVENOArcEllipseClass, with dispatch identifiers 1 to 5 in the same order:
    /// VARIANT init, two approximations, point-based init, data array.
    /// </summary>
    [ComImport]
    [Guid("67A27CC8-5087-48B7-B136-EAD47ACB7FB6")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    public class ELVENOArcParaboleClass : IEFIArcParabole, ELVENOArcParabole
    {
        [DispId(1)]
        public extern virtual void InitArcParabole(
            [In, MarshalAs(UnmanagedType.Struct)]
            Object V);

        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine getSegmentApproximation(
                    [In]
            double Erreur,
                    [In]
            double lmin);

        [DispId(3)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine getArcApproximation(
                    [In]
            double Erreur,
                    [In]
            double lmin);

        /// <summary>
        /// Takes four point interface pointers and, unlike InitArcEllipse2, no trailing double.
        /// </summary>
        [DispId(4)]
        public extern virtual void InitArcParabole2(
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint Depart,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint Fin,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint Apex,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint Focal);

        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public extern virtual Object getParaboleDataArray();
    }

    /// <summary>
    /// The attributes are in a different order, which has no effect; only their presence and values
    /// matter.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [Guid("2726DDA5-E6BF-42B8-9B9E-235AB3605405")]
    public class ELVENOAreteCercleClass : IEFIAreteCercle, ELVENOAreteCercle
    {
        [DispId(1)]
        public extern virtual void setCentre(
           double X, double Y, double Z);

        [DispId(2)]
        public extern virtual void setNormale(
           double X, double Y, double Z);

        [DispId(4)]
        public extern virtual void Init3Points(
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint P1,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint P2,
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint P3);

        /// <summary>
        /// nb is passed by value as a 32-bit int, and the result comes back wrapped as EFIPLine.
        /// </summary>
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine Cut(
            [In]
            int nb);

        [DispId(8)]
        public extern virtual void Debug();

        /// <summary>
        /// Takes an existing EFIPLine as an interface pointer and returns a Boolean.
        /// </summary>
        [DispId(9)]
        public extern virtual Boolean InitApproximation(
            [In, MarshalAs(UnmanagedType.Interface)]
            EFIPLine PL);

        /// <summary>
        /// Mixes an ELVENOVecteur pointer, an ELVENOPoint pointer and a double passed by value.
        /// </summary>
        [DispId(10)]
        public extern virtual void InitNormaleCentreRayon(
               [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOVecteur VN,
               [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint PC,
               [In]
            double R);
    }

    /// <summary>
    /// Unlike the other coclasses here, this one is not marked FHidden. It also implements
    /// IEFIAttributList, which supplies the four attribute methods at the end.
    /// </summary>
    [ComImport]
    [Guid("0687088A-7131-4C9C-A8C1-8AD05BE4D70C")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ELVENOArreteClass : IEFIArrete, ELVENOArrete, IEFIAttributList
    {
        [DispId(5)]
        public extern virtual void ChangeType(
            [In]
            int Type);

        [DispId(8)]
        public extern virtual void setDepart(
           double X, double Y, double Z);

        [DispId(9)]
        public extern virtual void setFin(
           double X, double Y, double Z);

        /// <summary>
        /// The result is wrapped as an ELVENOArrete interface, not as this class type.
        /// </summary>
        [DispId(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual ELVENOArrete Copie();

        [DispId(12)]
        public extern virtual Boolean IsOn(
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOPoint P);

        /// <summary>
        /// Both arguments are marshaled as IDispatch pointers, so any object COM can reach through
        /// IDispatch can be passed; a managed object must be COM-visible to be marshaled this way.
        /// </summary>
        [DispId(13)]
        public extern virtual void Intersection(
            [In, MarshalAs(UnmanagedType.IDispatch)]
            object objet,
            [In, MarshalAs(UnmanagedType.IDispatch)]
            object Collection);
        [DispId(14)]
        public extern virtual void Insere(
            [In, MarshalAs(UnmanagedType.IDispatch)]
            object objet);

        [DispId(15)]
        public extern virtual double getAngleSommet(
            [In, MarshalAs(UnmanagedType.Interface)]
             ELVENOPoint P);

        [DispId(16)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual ELVENOVecteur getNormale();

        [DispId(18)]
        public extern virtual void Init(
            [In, MarshalAs(UnmanagedType.Struct)]
            Object V);

        /// <summary>
        /// Tangente and DeriveSeconde are optional: a C# caller that omits them sends a VARIANT
        /// holding the integer 0.
        /// </summary>
        [DispId(19)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual ELVENOPoint Eval(
            [In]
            double T,
            [In, MarshalAs(UnmanagedType.Struct), Optional, DefaultParameterValue(0)]
            Object Tangente,
            [In, MarshalAs(UnmanagedType.Struct), Optional, DefaultParameterValue(0)]
            Object DeriveSeconde);

        [DispId(20)]
        public extern virtual double getLongueur();

        /// <summary>
        /// PAxe is optional in the same way; omitting it sends a VARIANT holding 0.
        /// </summary>
        [DispId(21)]
        public extern virtual void Rotate(
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOVecteur Axe,
                    [In]
            double alpha,
            [In, MarshalAs(UnmanagedType.Struct), Optional, DefaultParameterValue(0)]
            Object PAxe);

        [DispId(22)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine getApproximation();

        [DispId(23)]
        public extern virtual void Retourne();

        /// <summary>
        /// M crosses as a VARIANT, so its shape is checked only by the COM object.
        /// </summary>
        [DispId(24)]
        public extern virtual void MultMatrix(
            [In, MarshalAs(UnmanagedType.Struct)]
            Object M);

        /// <summary>
        /// T is a VARIANT, not a vector interface, unlike Axe in Rotate.
        /// </summary>
        [DispId(25)]
        public extern virtual void Translate(
            [In, MarshalAs(UnmanagedType.Struct)]
            Object T);

        [DispId(26)]
        public extern virtual void FacteurEchelle(
            [In]
            double S);

        [DispId(27)]
        public extern virtual double Parametre(
            [In, MarshalAs(UnmanagedType.Interface)]
             ELVENOPoint P);

        [DispId(28)]
        public extern virtual Boolean IsValid();

        [DispId(29)]
        public extern virtual void Debug();

        /// <summary>
        /// XForm is a VARIANT, as in MultMatrix and TransformInverse.
        /// </summary>
        [DispId(30)]
        public extern virtual void Transform(
            [In, MarshalAs(UnmanagedType.Struct)]
            Object XForm);

        [DispId(31)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual ELVENOPoint PlusLoinDirection(
            [In, MarshalAs(UnmanagedType.Interface)]
             ELVENOVecteur Direction);

        /// <summary>
        /// Pas is passed by value, and the result is wrapped as EFIPLine.
        /// </summary>
        [DispId(33)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine SegmenteTout(
                [In]
            double Pas);

        [DispId(34)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual EFIPLine SegmenteTournage(
                [In]
            double Erreur);

        /// <summary>
        /// The other edge is passed as an ELVENOArrete interface pointer, and the result is a
        /// Boolean.
        /// </summary>
        [DispId(35)]
        public extern virtual Boolean IsSame(
            [In, MarshalAs(UnmanagedType.Interface)]
            ELVENOArrete Arete);

        [DispId(36)]
        public extern virtual void InsereParametre(
            [In]
            double T);

        /// <summary>
        /// decalage is passed by value, and the result is wrapped as ELVENOArrete.
        /// </summary>
        [DispId(37)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual ELVENOArrete Offset(
                [In]
            double decalage);

        /// <summary>
        /// VN is passed by reference in both directions, so after the call the caller's variable
        /// can point to a different vector object.
        /// </summary>
        [DispId(38)]
        public extern virtual Boolean IsPlane(
            [MarshalAs(UnmanagedType.Interface)]
            ref ELVENOVecteur VN);

        /// <summary>
        /// Plan crosses as a VARIANT, like plane in Mirror below.
        /// </summary>
        [DispId(39)]
        public extern virtual void ProjectOnPlane(
            [In, MarshalAs(UnmanagedType.Struct)]
            Object Plan);

        [DispId(40)]
        public extern virtual void Mirror(
            [In, MarshalAs(UnmanagedType.Struct)]
            Object plane);

        [DispId(41)]
        public extern virtual void TransformInverse(
            [In, MarshalAs(UnmanagedType.Struct)]
            Object XForm);

        /// <summary>
        /// The four attribute methods have no DispId attributes, unlike the rest of this class.
        /// </summary>
        public extern virtual void Set(
            [In, MarshalAs(UnmanagedType.Interface)]
            IEFIAttribut Attribut);

        /// <summary>
        /// Looks up by an int ID and returns the result wrapped as IEFIAttribut.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        public extern virtual IEFIAttribut Get(
            [In]
            int ID);

        public extern virtual void Remove(
            [In]
            int ID);

        /// <summary>
        /// The destination list is passed as an IEFIAttributList interface pointer.
        /// </summary>
        public extern virtual void CopieVers(
            [In, MarshalAs(UnmanagedType.Interface)]
            IEFIAttributList AttlDest);
    }
}
