#pragma warning disable CS1591
namespace TelvaBex
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport with GuidAttribute makes new run the COM activation of the registered class rather
    /// than any managed constructor. ClassInterfaceType.None means no class interface is generated,
    /// so members are reached through IEFIMesh or ELVENOMesh. Each instance wraps one native
    /// object, and every call below goes to that object.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("E7E0F5B4-036D-428F-A2E8-19F350544240")]
    [ComImport()]
    public class ELVENOMeshClass : IEFIMesh, ELVENOMesh {
        
        /// <summary>
        /// The filename is marshaled as a BSTR that exists only for the duration of the call. A
        /// null reference arrives as a null BSTR pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern void LoadSTLB([MarshalAs(UnmanagedType.BStr)] string filename);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern void SaveSTLB([MarshalAs(UnmanagedType.BStr)] string filename);
        
        /// <summary>
        /// Both object parameters are sent as IDispatch pointers, so whatever is passed must expose
        /// IDispatch. The four doubles go by value. withMaterial, as a COM interop bool, becomes a
        /// VARIANT_BOOL, so true arrives as -1 and false as 0.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void LoadSWBody([MarshalAs(UnmanagedType.IDispatch)] object pBody, [MarshalAs(UnmanagedType.IDispatch)] object pFace, double CurveDistError, double CurveAngError, double FaceDistError, double FaceAngError, bool withMaterial);

        /// <summary>
        /// Profil is sent as a typed EFIPLine interface pointer, not IDispatch, so the argument
        /// must implement that COM interface. sens is a 32-bit int passed by value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)] 
        public virtual extern void CreateRevolved([MarshalAs(UnmanagedType.Interface)] EFIPLine Profil, double Erreur, double AngleDebut, double AngleFin, bool Fill, int sens);
        
        /// <summary>
        /// Struct on an object parameter wraps the value in a VARIANT. A double[] travels as a
        /// SAFEARRAY of VT_R8, an int as VT_I4, and null as VT_EMPTY. The parameter is not ref, so
        /// nothing written to it comes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern void setXForm([MarshalAs(UnmanagedType.Struct)] object XForm);

        /// <summary>
        /// ColProfil is typed object but sent as IDispatch, unlike CreateRevolved, which takes a
        /// typed EFIPLine. Any object passed here must therefore support IDispatch.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern void CreateExtruded([MarshalAs(UnmanagedType.IDispatch)] object ColProfil, double Hauteur, double Erreur, int sens);
        
        /// <summary>
        /// The returned VARIANT is converted back to a .NET object: a SAFEARRAY arrives as a
        /// managed array and VT_EMPTY arrives as null. Callers must therefore check and cast the
        /// result.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getXForm();
        
        /// <summary>
        /// M is an in-only VARIANT. Unlike CoupePlan or TestMesh, the parameter is not ref, so the
        /// caller's value is unchanged after the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);
        
        /// <summary>
        /// Mesh2 is sent as an ELVENOMesh interface pointer, so another ELVENOMeshClass instance,
        /// or any object implementing that interface, can be given. Stop is an int by value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern void Interference([MarshalAs(UnmanagedType.Interface)] ELVENOMesh Mesh2, int Stop);
        
        /// <summary>
        /// The returned ELVENOMesh pointer is handed to the caller inside a runtime callable
        /// wrapper. A null pointer from the native side comes back as null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOMesh Copie();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern void SaveTime([MarshalAs(UnmanagedType.BStr)] string fichier);

        /// <summary>
        /// Offset, Offset2 and OffsetDebug each return an ELVENOMesh to the caller. This one takes
        /// two doubles by value, Offset2 takes one, and OffsetDebug adds an IDispatch control
        /// object after the two doubles.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(12)] 
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOMesh Offset(double Offset, double Erreur);
        
        /// <summary>
        /// col is sent as IDispatch. ZoneProjection at id 17 has the identical signature, so
        /// swapping the two calls still compiles but reaches a different native member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual extern void ZoneRevolution([MarshalAs(UnmanagedType.IDispatch)] object col);
        
        /// <summary>
        /// Transform, setXForm, MultMatrix, Translate and Mirror each take one in-only VARIANT.
        /// ITransform at id 58 instead takes a ref double, which is a pointer to a double rather
        /// than a VARIANT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual extern void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);
        
        /// <summary>
        /// VFaces and NomFaces are separate VARIANTs, so arrays passed in them become SAFEARRAYs,
        /// and the two trailing bools each become VARIANT_BOOL. LoadSWBodyFaces2 at id 72 declares
        /// the same parameter list, so only the dispatch id decides which native member runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern void LoadSWBodyFaces([MarshalAs(UnmanagedType.IDispatch)] object pBody, [MarshalAs(UnmanagedType.Struct)] object VFaces, [MarshalAs(UnmanagedType.Struct)] object NomFaces, double CurveDistError, double CurveAngError, double FaceDistError, double FaceAngError, bool AvecVoisins, bool AvecMatiere);
        
        /// <summary>
        /// Only the interface pointer to Pline2D is passed. Anything the native side does through
        /// it therefore acts on the caller's own object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern void FillPLine2D([MarshalAs(UnmanagedType.Interface)] EFIPLine Pline2D);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual extern void ZoneProjection([MarshalAs(UnmanagedType.IDispatch)] object col);

        /// <summary>
        /// The bool result comes back from a VARIANT_BOOL, and a nonzero value reads as true. PD,
        /// AxeD, PF and AxeF repeat the same two interface types, so swapping the start and end
        /// pairs still compiles; only argument position keeps them apart.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(18)] 
        public virtual extern bool VolumeDeplaceOutil([MarshalAs(UnmanagedType.Interface)] EFIPLine ProfilOutil, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PD, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur AxeD, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PF, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur AxeF, double Erreur);
        
        /// <summary>
        /// T is an in-only VARIANT like the other transform inputs. A null reference reaches native
        /// code as VT_EMPTY.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual extern void Translate([MarshalAs(UnmanagedType.Struct)] object T);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual extern void ToAutocad([MarshalAs(UnmanagedType.BStr)] string filename, int color);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOMesh Offset2(double Offset);
        
        /// <summary>
        /// Plan is ref, so the VARIANT is passed both in and out. After the call, the caller's
        /// variable holds whatever value the native side left there, which may be of a different
        /// type than before. ColPLine is an in-only IDispatch.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual extern void CoupePlan([MarshalAs(UnmanagedType.Struct)] ref object Plan, [MarshalAs(UnmanagedType.IDispatch)] object ColPLine);

        /// <summary>
        /// This takes no arguments and returns nothing. Its effect can only be observed through
        /// later calls on the same native object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(25)] 
        public virtual extern void Retourne();
        
        /// <summary>
        /// AddMeshForDrawing and FastAddMesh at id 43 both take another ELVENOMesh, and only its
        /// interface pointer crosses the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        public virtual extern void AddMeshForDrawing([MarshalAs(UnmanagedType.Interface)] ELVENOMesh Mesh);

        /// <summary>
        /// This uses the same VARIANT_BOOL return as VolumeDeplaceOutil. It takes a single
        /// ELVENOArrete pointer in place of the two point and vector pairs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(27)] 
        public virtual extern bool VolumeDeplaceOutilTournage([MarshalAs(UnmanagedType.Interface)] EFIPLine ProfilOutil, [MarshalAs(UnmanagedType.Interface)] ELVENOArrete AreteDeplacement, double Erreur);

        /// <summary>
        /// MeshData is in-only, so the bool return is the only value that comes back from this
        /// call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(29)] 
        public virtual extern bool InitFromAutocad([MarshalAs(UnmanagedType.Struct)] object MeshData);

        /// <summary>
        /// Three ints are passed by value. ChangeSelection and ChangeOnSelection at ids 31 and 32
        /// use the same three-int shape, so the face, edge, vertex order must be kept at every call
        /// site.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(30)] 
        public virtual extern void InitModeSelection(int TSFace, int TSEdge, int TSVertex);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        public virtual extern void ChangeSelection(int IDFaceSelected, int IDEdgeSelected, int IDVertexSelected);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        public virtual extern void ChangeOnSelection(int IDFaceS, int IDEdgeS, int IDVertexS);
        
        /// <summary>
        /// TEST is an int by value, and VData is a ref VARIANT that can carry data both ways. The
        /// same int-plus-ref-VARIANT shape is used by every *DebugCommunication member.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        public virtual extern void TestMesh(int TEST, [MarshalAs(UnmanagedType.Struct)] ref object VData);
        
        /// <summary>
        /// This combines one ELVENOArrete with two ELVENOVecteur pointers. AxeD and AxeF share a
        /// type, so only their position keeps them apart.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        public virtual extern bool VolumeDeplaceOutil2([MarshalAs(UnmanagedType.Interface)] EFIPLine ProfilOutil, [MarshalAs(UnmanagedType.Interface)] ELVENOArrete AreteDeplacement, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur AxeD, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur AxeF, double Erreur);
        
        /// <summary>
        /// Four doubles are passed by value, in the order Rmin, RMax, zmin, zmax.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        public virtual extern void setTube(double Rmin, double RMax, double zmin, double zmax);

        /// <summary>
        /// box is an ELVENOBox interface pointer, the same interface that getBox returns and that
        /// DetectCollision writes out. A box obtained from either of those can be passed back here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(37)] 
        public virtual extern bool CreateBox([MarshalAs(UnmanagedType.Interface)] ELVENOBox box);

        /// <summary>
        /// PMeshData is in-only while VData is ref, so only the second VARIANT can carry data back.
        /// InitFromAcDbPolyFaceMesh at id 55 has the same in-then-ref split, with VOptions as the
        /// ref argument.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(38)] 
        public virtual extern bool InitFromAcDbPolygonMesh([MarshalAs(UnmanagedType.Struct)] object PMeshData, [MarshalAs(UnmanagedType.Struct)] ref object VData);

        /// <summary>
        /// Save and Load at ids 39 and 40 take a BSTR path, like SaveSTLB and LoadSTLB, but they
        /// are separate native members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(39)] 
        public virtual extern void Save([MarshalAs(UnmanagedType.BStr)] string filename);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        public virtual extern void Load([MarshalAs(UnmanagedType.BStr)] string filename);
        
        /// <summary>
        /// Each *Debug method takes an IDispatch control object, and each has a *DebugCommunication
        /// partner whose id is one higher and which takes an int Action and a ref VARIANT. The
        /// pairs are BooleanDebug 41/42, OffsetDebug 45/46, OutlineDebug 66/67 and AAxisDebug
        /// 69/70.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        public virtual extern void BooleanDebug([MarshalAs(UnmanagedType.Interface)] ELVENOMesh pMesh2, int Operation, [MarshalAs(UnmanagedType.IDispatch)] object pDispDebugControl);
        
        /// <summary>
        /// Action goes by value. VData is in-out, so the argument must be a variable, and after the
        /// call it can hold a value of any type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        public virtual extern void BooleanDebugCommunication(int Action, [MarshalAs(UnmanagedType.Struct)] ref object VData);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        public virtual extern void FastAddMesh([MarshalAs(UnmanagedType.Interface)] ELVENOMesh MeshtoAdd);

        /// <summary>
        /// Compared with LoadSWBody, this takes a single IDispatch first and adds an in-only XForm
        /// VARIANT as its last argument. withMaterial is again sent as a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(44)] 
        public virtual extern void LoadSWComponent([MarshalAs(UnmanagedType.IDispatch)] object pComponent2, double CurveDistError, double CurveAngError, double FaceDistError, double FaceAngError, bool withMaterial, [MarshalAs(UnmanagedType.Struct)] object XForm);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(45)] 
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOMesh OffsetDebug(double Offset, double Erreur, [MarshalAs(UnmanagedType.IDispatch)] object pDispDebugControl);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        public virtual extern void OffsetDebugCommunication(int Action, [MarshalAs(UnmanagedType.Struct)] ref object VData);

        /// <summary>
        /// UseHighQuality becomes a VARIANT_BOOL. LoadSWBodyForOffset2 at id 54 takes an extra
        /// IDispatch, pPartDoc, before pBody, so each later argument moves one position to the
        /// right.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(47)] 
        public virtual extern void LoadSWBodyForOffset([MarshalAs(UnmanagedType.IDispatch)] object pBody, double Erreur, double AngleErreur, bool UseHighQuality);

        /// <summary>
        /// TexturePath is sent as a BSTR. RemoveTexture at id 49 takes no arguments.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(48)] 
        public virtual extern void SetTexture([MarshalAs(UnmanagedType.BStr)] string TexturePath);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(49)] 
        public virtual extern void RemoveTexture();

        /// <summary>
        /// XForm is an in-only VARIANT. The result is an ELVENOBox pointer wrapped for the caller,
        /// and a null pointer comes back as null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(50)] 
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ELVENOBox getBox([MarshalAs(UnmanagedType.Struct)] object XForm);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(54)] 
        public virtual extern void LoadSWBodyForOffset2([MarshalAs(UnmanagedType.IDispatch)] object pPartDoc, [MarshalAs(UnmanagedType.IDispatch)] object pBody, double Erreur, double AngleErreur, bool UseHighQuality);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(55)] 
        public virtual extern bool InitFromAcDbPolyFaceMesh([MarshalAs(UnmanagedType.Struct)] object PMeshData, [MarshalAs(UnmanagedType.Struct)] ref object VOptions);

        /// <summary>
        /// XForm is a ref double, so the native side receives a pointer to the caller's double
        /// rather than a VARIANT and can write back through it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(58)] 
        public virtual extern void ITransform(ref double XForm);
        
        /// <summary>
        /// Two in-only VARIANT transforms, XForm1 and XForm2, accompany pMesh2. IntersectionBox is
        /// out, so it needs no initial value and receives whatever interface pointer native code
        /// writes, with a null pointer arriving as null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        public virtual extern bool DetectCollision([MarshalAs(UnmanagedType.Interface)] ELVENOMesh pMesh2, [MarshalAs(UnmanagedType.Struct)] object XForm1, [MarshalAs(UnmanagedType.Struct)] object XForm2, [MarshalAs(UnmanagedType.Interface)] out ELVENOBox IntersectionBox);
        
        /// <summary>
        /// S is a single double passed by value, unlike the VARIANT-based transform members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        public virtual extern void Scale(double S);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        public virtual extern void Mirror([MarshalAs(UnmanagedType.Struct)] object plane);
        
        /// <summary>
        /// WritetoVARIANT and ReadfromVARIANT at id 63 both take a ref VARIANT. Whatever the native
        /// side stores there is what the caller's variable holds afterwards, and the bool result is
        /// converted from VARIANT_BOOL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        public virtual extern bool WritetoVARIANT([MarshalAs(UnmanagedType.Struct)] ref object Var);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        public virtual extern bool ReadfromVARIANT([MarshalAs(UnmanagedType.Struct)] ref object Var);
        
        /// <summary>
        /// Calling this runs only the native member at id 64. The runtime callable wrapper keeps
        /// its own reference to the native object until Marshal.ReleaseComObject is called on it or
        /// it is collected.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        public virtual extern void Dispose();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        public virtual extern void RemoveAllMaterial();
        
        /// <summary>
        /// Direction is ref, so the caller's variable may change, and the result is a separate
        /// VARIANT. AAxisDebug follows the same shape of a ref VARIANT in, an IDispatch control
        /// object, and a VARIANT return.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object OutlineDebug([MarshalAs(UnmanagedType.Struct)] ref object Direction, [MarshalAs(UnmanagedType.IDispatch)] object pDispDebugControl);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        public virtual extern void OutlineDebugCommunication(int Action, [MarshalAs(UnmanagedType.Struct)] ref object VData);
        
        /// <summary>
        /// Unlike OutlineDebug, Direction here is in-only, so the returned VARIANT is the only data
        /// that comes back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetExtremePoint([MarshalAs(UnmanagedType.Struct)] object Direction);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object AAxisDebug([MarshalAs(UnmanagedType.Struct)] ref object Parameters, [MarshalAs(UnmanagedType.IDispatch)] object pDispDebugControl);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        public virtual extern void AAxisDebugCommunication(int Action, [MarshalAs(UnmanagedType.Struct)] ref object VData);
        
        /// <summary>
        /// Parameters is ref and the result is a separate VARIANT. GridRoughingOutlines2 at id 73
        /// takes slicePlanesPts by ref, plus a double and an int by value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GridRoughingOutlines([MarshalAs(UnmanagedType.Struct)] ref object Parameters);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        public virtual extern void LoadSWBodyFaces2([MarshalAs(UnmanagedType.IDispatch)] object pBody, [MarshalAs(UnmanagedType.Struct)] object VFaces, [MarshalAs(UnmanagedType.Struct)] object NomFaces, double CurveDistError, double CurveAngError, double FaceDistError, double FaceAngError, bool AvecVoisins, bool AvecMatiere);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GridRoughingOutlines2([MarshalAs(UnmanagedType.Struct)] ref object slicePlanesPts, double Offset, int precision);
        
        /// <summary>
        /// All three VARIANTs are out, so their incoming values are not sent, and each is filled
        /// from the native side. The bool return is delivered separately from them.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        public virtual extern bool GetSWBrepSructure([MarshalAs(UnmanagedType.Struct)] out object SWFaces, [MarshalAs(UnmanagedType.Struct)] out object SWEdges, [MarshalAs(UnmanagedType.Struct)] out object EdgesData);
    }
    
    /// <summary>
    /// Calling new on this class creates a COM instance with this CLSID, which is independent of
    /// any ELVENOMeshClass instance.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("D3C3CC5F-E1A7-4037-B41B-A4F0593F1457")]
    [ComImport()]
    public class ELVENOModeleGeomUtilClass : IEFIModeleGeomUtil, ELVENOModeleGeomUtil {
        
        /// <summary>
        /// This takes a double and returns a double. GetELVENOModeleGeomTOL at id 3 returns a
        /// double without taking any argument.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern double SetELVENOModeleGeomTOL(double epsilon);
        
        /// <summary>
        /// This takes no arguments and returns a signed 32-bit int. CheckMemory at id 4 has the
        /// same shape.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern int Clock();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern double GetELVENOModeleGeomTOL();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern int CheckMemory();
        
        /// <summary>
        /// The BSTR result is converted to a managed string by the marshaler, so callers receive an
        /// ordinary string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Memoire();
        
        /// <summary>
        /// Only the IDispatch pointer of the passed object crosses into native code.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern void SetSldworksPtr([MarshalAs(UnmanagedType.IDispatch)] object pDispSldworks);
        
        /// <summary>
        /// XForm is in-only and a new VARIANT is returned, so the caller's argument is left as it
        /// was. iInverseXForm at id 8 instead takes two ref double pointers.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object InverseXForm([MarshalAs(UnmanagedType.Struct)] object XForm);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern void iInverseXForm(ref double XForm, ref double XForm_i);
        
        /// <summary>
        /// XForm1 and XForm2 are in-only while XForm is ref, so the only value carried back is in
        /// the third argument. That argument must therefore be a variable rather than an
        /// expression.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern void MultXForm([MarshalAs(UnmanagedType.Struct)] object XForm1, [MarshalAs(UnmanagedType.Struct)] object XForm2, [MarshalAs(UnmanagedType.Struct)] ref object XForm);
    }
}
#pragma warning restore CS1591
