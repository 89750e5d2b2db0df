/*
 * Declares three creatable COM coclasses as managed wrappers with no managed bodies. Constructing
 * one with new makes the runtime create the registered COM object identified by the class's Guid.
 * Every method is an extern InternalCall stub, so each call is forwarded to that COM object and
 * arguments are marshalled as their attributes say. Because ClassInterfaceType.None is set, no
 * class interface is generated, and callers reach the members through the interfaces each class
 * lists. None of the classes keeps managed state, so any state between calls lives in the COM
 * object.
 */
namespace TelvaBex {
    
    
    /// <summary>
    /// The Guid is the CLSID used at creation, so changing it makes new fail unless a COM server is
    /// registered under the new value.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BFEF58D7-EE03-4F7C-B1CF-F20C0F5265EA")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class ELVENOCodageAttributClass : IEFICodageAttribut, ELVENOCodageAttribut, IEFIAttribut {
        
        /// <summary>
        /// This Copie carries no DispId, unlike the members of the other two classes; the result
        /// comes back as the IEFIAttribut interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern IEFIAttribut Copie();
    }

    /// <summary>
    /// All three setters return void and take plain doubles, so any values they set stay inside the
    /// COM object and can only be read back through the implemented interfaces.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("BC558D7D-B373-47F4-B234-AF94BED5FB81")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class ELVENOCoordSysClass : IEFICoordSys, ELVENOCoordSys {
        
        /// <summary>
        /// DispId values are the dispatch identifiers that late-bound IDispatch callers use, so
        /// renumbering them breaks those callers even when the managed signature is unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern void setOrigine(double X, double Y, double Z);
        
        /// <summary>
        /// The three doubles are passed by value, with no marshalling attributes needed for double.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern void setOx(double X, double Y, double Z);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void setOz(double X, double Y, double Z);
        
        /// <summary>
        /// Copie returns the ELVENOCoordSys interface, not this class, so the copy is a separate
        /// COM object the caller holds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern ELVENOCoordSys Copie();
    }

    /// <summary>
    /// Like the other classes, it is created through its CLSID and reached through IEFIDroite or
    /// ELVENODroite rather than a class interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C188F0C0-99D9-4E85-AD84-79674675FFE4")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class ELVENODroiteClass : IEFIDroite, ELVENODroite {
        
        /// <summary>
        /// Points are marshalled as COM interface pointers, so managed objects passed here must
        /// implement ELVENOPoint as COM-visible interfaces.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void Init2Points([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint PointDepart, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint PointFin);
        
        /// <summary>
        /// Takes three raw coordinates instead of an ELVENOPoint, so no COM point object has to
        /// exist before the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern void setDepart(double X, double Y, double Z);
        
        /// <summary>
        /// Same shape as setDepart: three doubles by value and no return value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern void setDirecteur(double X, double Y, double Z);
        
        /// <summary>
        /// Both arguments are typed object but marshalled as IDispatch, so each managed argument
        /// must be exposable to COM through IDispatch. The method returns void, so anything it
        /// produces can only reach the caller through the passed objects or the wrapped object's
        /// own state.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern void Intersection([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object objet, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Collection);
        
        /// <summary>
        /// Both points cross as interface pointers, as with Init2Points; the method returns
        /// nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern void Mediatrice([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint Pt1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint Pt2);
        
        /// <summary>
        /// Takes three interface pointers in the order pt, Pt1, Pt2, which the COM side receives
        /// positionally, so swapping arguments changes the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern void Bissectrice([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint pt, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint Pt1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint Pt2);
        
        /// <summary>
        /// In a COM interop method a bool with no MarshalAs is marshalled as VARIANT_BOOL by
        /// default, and the result arrives here as a managed bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern bool IsOn([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint P);
        
        /// <summary>
        /// Same marshalling as IsOn: one point interface pointer in, a VARIANT_BOOL converted to
        /// bool out.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern bool ADroite2D([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] ELVENOPoint P);
        
        /// <summary>
        /// PL crosses as an EFIPLine interface pointer while ColPLine crosses as IDispatch, so the
        /// two arguments need different COM exposure from the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern void Decoupe([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] EFIPLine PL, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object ColPLine);
        
        /// <summary>
        /// Strict has no MarshalAs, so it crosses as a VARIANT_BOOL, as the bool results do.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        public virtual extern void In([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] EFIPLine PL2, bool Strict, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object col);
        
        /// <summary>
        /// Plan is typed object and marshalled as Struct, meaning a VARIANT, so the VARIANT type
        /// the COM side sees follows the runtime type of the managed value passed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern ELVENODroite ProjectionSurPlan([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object Plan);
        
        /// <summary>
        /// Returns the ELVENODroite interface, mirroring ELVENOCoordSysClass.Copie.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern ELVENODroite Copie();
        
        /// <summary>
        /// Takes and returns a plain double; no COM object crosses the boundary in either
        /// direction.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern double Eval2D(double X);
        
        /// <summary>
        /// fichier is marshalled as a BSTR, and couleur and longueur cross by value as a 32-bit int
        /// and a double.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void ToAutocad3D([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string fichier, int couleur, double longueur);
        
        /// <summary>
        /// Both planes are marshalled as VARIANTs as in ProjectionSurPlan, and the VARIANT_BOOL
        /// result arrives as a managed bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern bool Init2Planes([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object plan1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object plan2);
    }
}
