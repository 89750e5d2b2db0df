/*
 * Declares two COM interfaces imported into .NET so that managed code can call a native component
 * through runtime-callable wrappers. The runtime forwards each member to the native object:
 * strings cross as BSTRs, object parameters tagged Struct cross as VARIANTs, and parameters tagged
 * IDispatch or Interface cross as COM interface pointers. No member uses PreserveSig, so a failing
 * HRESULT surfaces as a managed exception, and each declared return value is the native method's
 * retval. Several members take or return interface pointers of the declared types, so the result
 * of one call can be passed into another.
 */
namespace TelvaBex
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// The Guid must equal the native interface ID, because the runtime uses it in QueryInterface
    /// when a wrapper is cast to this type, and a mismatch makes the cast fail. As an imported dual
    /// interface, its vtable follows IDispatch's methods in declaration order, so members must not
    /// be reordered, inserted or removed. Late-bound callers bind by DispId, so each number must
    /// stay as it is even where the sequence is not consecutive.
    /// </summary>
    [Guid("023DF655-1B19-446A-806B-E12500EA1CCC")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIMesh
    {
        /// <summary>
        /// The file name crosses as a BSTR, and a null string is passed as a null BSTR.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadSTLB([MarshalAs(UnmanagedType.BStr)] string filename);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveSTLB([MarshalAs(UnmanagedType.BStr)] string filename);

        /// <summary>
        /// Two IDispatch pointers and four doubles are passed by value; withMaterial, like every
        /// bool parameter and return in this file, marshals by default as a two-byte VARIANT_BOOL.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadSWBody([MarshalAs(UnmanagedType.IDispatch)] object pBody, [MarshalAs(UnmanagedType.IDispatch)] object pFace, double CurveDistError, double CurveAngError, double FaceDistError, double FaceAngError, bool withMaterial);

        /// <summary>
        /// Profil is passed as an EFIPLine interface pointer, so the argument must implement that
        /// interface; sens is a 32-bit integer whose accepted values are decided natively.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CreateRevolved([MarshalAs(UnmanagedType.Interface)] EFIPLine Profil, double Erreur, double AngleDebut, double AngleFin, bool Fill, int sens);

        /// <summary>
        /// XForm is wrapped in a VARIANT, so a managed double[] arrives natively as a SAFEARRAY of
        /// doubles; getXForm returns a VARIANT that the runtime turns into a plain object, which
        /// callers must cast.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void setXForm([MarshalAs(UnmanagedType.Struct)] object XForm);

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CreateExtruded([MarshalAs(UnmanagedType.IDispatch)] object ColProfil, double Hauteur, double Erreur, int sens);

        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object getXForm();

        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MultMatrix([MarshalAs(UnmanagedType.Struct)] object M);

        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Interference([MarshalAs(UnmanagedType.Interface)] ELVENOMesh Mesh2, int Stop);

        /// <summary>
        /// The returned interface pointer becomes a new runtime-callable wrapper owned by the
        /// caller, and it lives until that wrapper is collected or released with
        /// Marshal.ReleaseComObject.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOMesh Copie();

        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveTime([MarshalAs(UnmanagedType.BStr)] string fichier);

        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOMesh Offset(double Offset, double Erreur);

        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ZoneRevolution([MarshalAs(UnmanagedType.IDispatch)] object col);

        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Transform([MarshalAs(UnmanagedType.Struct)] object XForm);

        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadSWBodyFaces([MarshalAs(UnmanagedType.IDispatch)] object pBody, [MarshalAs(UnmanagedType.Struct)] object VFaces, [MarshalAs(UnmanagedType.Struct)] object NomFaces, double CurveDistError, double CurveAngError, double FaceDistError, double FaceAngError, bool AvecVoisins, bool AvecMatiere);

        [DispId(16)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FillPLine2D([MarshalAs(UnmanagedType.Interface)] EFIPLine Pline2D);

        [DispId(17)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ZoneProjection([MarshalAs(UnmanagedType.IDispatch)] object col);

        [DispId(18)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool VolumeDeplaceOutil([MarshalAs(UnmanagedType.Interface)] EFIPLine ProfilOutil, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PD, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur AxeD, [MarshalAs(UnmanagedType.Interface)] ELVENOPoint PF, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur AxeF, double Erreur);

        [DispId(19)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Translate([MarshalAs(UnmanagedType.Struct)] object T);

        [DispId(20)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ToAutocad([MarshalAs(UnmanagedType.BStr)] string filename, int color);

        [DispId(21)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOMesh Offset2(double Offset);

        /// <summary>
        /// Plan is passed by reference as a VARIANT, so any value the native side writes into it
        /// replaces the caller's object after the call; ColPLine crosses as an IDispatch pointer.
        /// </summary>
        [DispId(22)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void CoupePlan([MarshalAs(UnmanagedType.Struct)] ref object Plan, [MarshalAs(UnmanagedType.IDispatch)] object ColPLine);

        [DispId(25)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Retourne();

        [DispId(26)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AddMeshForDrawing([MarshalAs(UnmanagedType.Interface)] ELVENOMesh Mesh);

        [DispId(27)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool VolumeDeplaceOutilTournage([MarshalAs(UnmanagedType.Interface)] EFIPLine ProfilOutil, [MarshalAs(UnmanagedType.Interface)] ELVENOArrete AreteDeplacement, double Erreur);

        /// <summary>
        /// The VARIANT_BOOL retval becomes a managed bool, and a failing HRESULT throws an
        /// exception instead of returning false.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool InitFromAutocad([MarshalAs(UnmanagedType.Struct)] object MeshData);

        /// <summary>
        /// The three selection calls each take three 32-bit integers in face, edge, vertex order,
        /// and callers must keep that order.
        /// </summary>
        [DispId(30)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void InitModeSelection(int TSFace, int TSEdge, int TSVertex);

        [DispId(31)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ChangeSelection(int IDFaceSelected, int IDEdgeSelected, int IDVertexSelected);

        [DispId(32)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ChangeOnSelection(int IDFaceS, int IDEdgeS, int IDVertexS);

        /// <summary>
        /// Members that pair an int selector with a ref VARIANT use the VARIANT for both input and
        /// output, so callers must read VData again after the call instead of relying on the object
        /// they passed in.
        /// </summary>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void TestMesh(int TEST, [MarshalAs(UnmanagedType.Struct)] ref object VData);

        [DispId(34)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool VolumeDeplaceOutil2([MarshalAs(UnmanagedType.Interface)] EFIPLine ProfilOutil, [MarshalAs(UnmanagedType.Interface)] ELVENOArrete AreteDeplacement, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur AxeD, [MarshalAs(UnmanagedType.Interface)] ELVENOVecteur AxeF, double Erreur);

        /// <summary>
        /// Four doubles are passed by value in the order Rmin, RMax, zmin, zmax, and swapping
        /// arguments still compiles but changes what the native side receives.
        /// </summary>
        [DispId(35)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void setTube(double Rmin, double RMax, double zmin, double zmax);

        /// <summary>
        /// box crosses as an interface pointer, and getBox returns a fresh wrapper of the same
        /// interface type.
        /// </summary>
        [DispId(37)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool CreateBox([MarshalAs(UnmanagedType.Interface)] ELVENOBox box);

        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool InitFromAcDbPolygonMesh([MarshalAs(UnmanagedType.Struct)] object PMeshData, [MarshalAs(UnmanagedType.Struct)] ref object VData);

        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Save([MarshalAs(UnmanagedType.BStr)] string filename);

        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Load([MarshalAs(UnmanagedType.BStr)] string filename);

        /// <summary>
        /// pDispDebugControl crosses as IDispatch, so a managed object passed here is exposed
        /// through a COM-callable wrapper that the native side can invoke.
        /// </summary>
        [DispId(41)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BooleanDebug([MarshalAs(UnmanagedType.Interface)] ELVENOMesh pMesh2, int Operation, [MarshalAs(UnmanagedType.IDispatch)] object pDispDebugControl);

        [DispId(42)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void BooleanDebugCommunication(int Action, [MarshalAs(UnmanagedType.Struct)] ref object VData);

        [DispId(43)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FastAddMesh([MarshalAs(UnmanagedType.Interface)] ELVENOMesh MeshtoAdd);

        [DispId(44)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadSWComponent([MarshalAs(UnmanagedType.IDispatch)] object pComponent2, double CurveDistError, double CurveAngError, double FaceDistError, double FaceAngError, bool withMaterial, [MarshalAs(UnmanagedType.Struct)] object XForm);

        [DispId(45)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOMesh OffsetDebug(double Offset, double Erreur, [MarshalAs(UnmanagedType.IDispatch)] object pDispDebugControl);

        [DispId(46)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OffsetDebugCommunication(int Action, [MarshalAs(UnmanagedType.Struct)] ref object VData);

        [DispId(47)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadSWBodyForOffset([MarshalAs(UnmanagedType.IDispatch)] object pBody, double Erreur, double AngleErreur, bool UseHighQuality);

        [DispId(48)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetTexture([MarshalAs(UnmanagedType.BStr)] string TexturePath);

        [DispId(49)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveTexture();

        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ELVENOBox getBox([MarshalAs(UnmanagedType.Struct)] object XForm);

        [DispId(54)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadSWBodyForOffset2([MarshalAs(UnmanagedType.IDispatch)] object pPartDoc, [MarshalAs(UnmanagedType.IDispatch)] object pBody, double Erreur, double AngleErreur, bool UseHighQuality);

        [DispId(55)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool InitFromAcDbPolyFaceMesh([MarshalAs(UnmanagedType.Struct)] object PMeshData, [MarshalAs(UnmanagedType.Struct)] ref object VOptions);

        /// <summary>
        /// Unlike setXForm and Transform, XForm here is a ref double, which marshals as a pointer
        /// to a double and not as a VARIANT.
        /// </summary>
        [DispId(58)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ITransform(ref double XForm);

        /// <summary>
        /// IntersectionBox is an out interface pointer that the native side sets, and the caller
        /// sees null if it is left unset; the bool retval is reported separately from it.
        /// </summary>
        [DispId(59)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool DetectCollision([MarshalAs(UnmanagedType.Interface)] ELVENOMesh pMesh2, [MarshalAs(UnmanagedType.Struct)] object XForm1, [MarshalAs(UnmanagedType.Struct)] object XForm2, [MarshalAs(UnmanagedType.Interface)] out ELVENOBox IntersectionBox);

        [DispId(60)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Scale(double S);

        [DispId(61)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Mirror([MarshalAs(UnmanagedType.Struct)] object plane);

        /// <summary>
        /// Both this method and ReadfromVARIANT take Var as an in/out VARIANT and report through a
        /// VARIANT_BOOL retval, so the caller must read Var after the call.
        /// </summary>
        [DispId(62)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool WritetoVARIANT([MarshalAs(UnmanagedType.Struct)] ref object Var);

        [DispId(63)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool ReadfromVARIANT([MarshalAs(UnmanagedType.Struct)] ref object Var);

        /// <summary>
        /// IEFIMesh does not derive from IDisposable, so this member runs only on an explicit call
        /// and never through a using statement, and it does not release the managed wrapper.
        /// </summary>
        [DispId(64)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Dispose();

        [DispId(65)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveAllMaterial();

        /// <summary>
        /// Direction is passed by reference as a VARIANT and a separate VARIANT is returned, and
        /// the runtime type of the returned object depends on what the native side stores in it.
        /// </summary>
        [DispId(66)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object OutlineDebug([MarshalAs(UnmanagedType.Struct)] ref object Direction, [MarshalAs(UnmanagedType.IDispatch)] object pDispDebugControl);

        [DispId(67)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OutlineDebugCommunication(int Action, [MarshalAs(UnmanagedType.Struct)] ref object VData);

        [DispId(68)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetExtremePoint([MarshalAs(UnmanagedType.Struct)] object Direction);

        [DispId(69)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object AAxisDebug([MarshalAs(UnmanagedType.Struct)] ref object Parameters, [MarshalAs(UnmanagedType.IDispatch)] object pDispDebugControl);

        [DispId(70)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AAxisDebugCommunication(int Action, [MarshalAs(UnmanagedType.Struct)] ref object VData);

        [DispId(71)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GridRoughingOutlines([MarshalAs(UnmanagedType.Struct)] ref object Parameters);

        [DispId(72)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadSWBodyFaces2([MarshalAs(UnmanagedType.IDispatch)] object pBody, [MarshalAs(UnmanagedType.Struct)] object VFaces, [MarshalAs(UnmanagedType.Struct)] object NomFaces, double CurveDistError, double CurveAngError, double FaceDistError, double FaceAngError, bool AvecVoisins, bool AvecMatiere);

        [DispId(73)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GridRoughingOutlines2([MarshalAs(UnmanagedType.Struct)] ref object slicePlanesPts, double Offset, int precision);

        /// <summary>
        /// All three arguments are out VARIANTs, so the caller supplies nothing and receives what
        /// the native side stores, with an empty VARIANT arriving as null.
        /// </summary>
        [DispId(74)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool GetSWBrepSructure([MarshalAs(UnmanagedType.Struct)] out object SWFaces, [MarshalAs(UnmanagedType.Struct)] out object SWEdges, [MarshalAs(UnmanagedType.Struct)] out object EdgesData);
    }

    /// <summary>
    /// A second imported dual interface with its own Guid follows the same rules on Guid, member
    /// order and DispIds, and its DispIds run from 1 to 9 without gaps.
    /// </summary>
    [Guid("75C30B73-DF3F-4D58-8692-7221AD4F7261")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IEFIModeleGeomUtil
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        double SetELVENOModeleGeomTOL(double epsilon);

        /// <summary>
        /// The 32-bit int retval limits whatever the native side returns to int range.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Clock();

        /// <summary>
        /// Reads the engine-wide tolerance set by SetELVENOModeleGeomTOL.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        double GetELVENOModeleGeomTOL();

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int CheckMemory();

        /// <summary>
        /// The marshaler copies the returned BSTR into a managed string and frees it, and a null
        /// BSTR yields null.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Memoire();

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetSldworksPtr([MarshalAs(UnmanagedType.IDispatch)] object pDispSldworks);

        /// <summary>
        /// The transform goes in and comes back as VARIANTs, so a double[] argument travels as a
        /// SAFEARRAY and the result must be cast back.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object InverseXForm([MarshalAs(UnmanagedType.Struct)] object XForm);

        /// <summary>
        /// Both transforms are ref double, each marshaled as a pointer to a double, unlike the
        /// VARIANT form that InverseXForm uses.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void iInverseXForm(ref double XForm, ref double XForm_i);

        /// <summary>
        /// XForm1 and XForm2 go in by value as VARIANTs while XForm is passed by reference, so the
        /// caller reads any result from XForm after the call, since the method returns nothing.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void MultXForm([MarshalAs(UnmanagedType.Struct)] object XForm1, [MarshalAs(UnmanagedType.Struct)] object XForm2, [MarshalAs(UnmanagedType.Struct)] ref object XForm);
    }
}
