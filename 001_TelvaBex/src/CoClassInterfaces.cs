/*
 * Lets C# code create the native objects by their interface names: pairing ComImport with CoClass
 * makes `new ELVENOPoint()` compile into creating the class named in CoClass and handing it back
 * as this interface. None of these interfaces adds a member, so every call goes to the members
 * inherited from the IEFI base. The arc, edge, line and coordinate-system wrapper classes list
 * their matching interface among their bases. Their methods take and return these types, so
 * geometry values pass between wrappers as these interfaces.
 */
namespace TelvaBex
{
    using System.Runtime.InteropServices;

    // The coclass interfaces. Each carries the IID of the dispatch interface its class implements, so
    // that `new X()` creates the class named in CoClass and hands it back as that interface.

    [ComImport, Guid("146CE69F-0270-453B-A720-15D6B6A0578D"), CoClass(typeof(EFIBVHPLineQueryClass))]
    public interface EFIBVHPLineQuery : IEFIBVHPLineQuery
    {
    }

    /// <summary>
    /// The class named in CoClass is resolved when the code is compiled, so renaming or removing
    /// that class breaks every `new` written against this interface.
    /// </summary>
    [ComImport, Guid("FA07CD44-713A-4C8D-B043-5340A3BAD019"), CoClass(typeof(EFIGL2DAttributClass))]
    public interface EFIGL2DAttribut : IEFIGL2DAttribut
    {
    }

    [ComImport, Guid("91BBFBD4-E8F8-46AB-9666-92F67A4D271C"), CoClass(typeof(EFIGLDisplayListClass))]
    public interface EFIGLDisplayList : IEFIGLDisplayList
    {
    }

    [ComImport, Guid("33E97CF1-10D1-446D-9D37-25634D0A0483"), CoClass(typeof(EFIGLMeshAttributClass))]
    public interface EFIGLMeshAttribut : IEFIGLMeshAttribut
    {
    }

    [ComImport, Guid("6A2AB394-53F6-43DA-AAB4-D6AAC621C7B9"), CoClass(typeof(EFIGLToolClass))]
    public interface EFIGLTool : IEFIGLTool
    {
    }

    [ComImport, Guid("08A6919A-4E44-4CC6-AB9A-E2B1003571BB"), CoClass(typeof(EFIGLTransformAttributClass))]
    public interface EFIGLTransformAttribut : IEFIGLTransformAttribut
    {
    }

    [ComImport, Guid("AC4ACF2E-5E95-4DD5-ADC4-553EF37BE85E"), CoClass(typeof(EFISWBodyMeshClass))]
    public interface EFISWBodyMesh : IEFISWBodyMesh
    {
    }

    /// <summary>
    /// `new ELVENOArc()` yields ELVENOArcClass. Its Init3Points reports failure through an int
    /// status, not an exception, so callers building arcs this way must check that value.
    /// </summary>
    [ComImport, Guid("8ECD4F49-701A-42E9-8338-CC830F18CAB1"), CoClass(typeof(ELVENOArcClass))]
    public interface ELVENOArc : IEFIArc
    {
    }

    /// <summary>
    /// The ellipse arc can be built either from the VARIANT array that getEllipseDataArray returns
    /// or from five points plus a direction value through InitArcEllipse2.
    /// </summary>
    [ComImport, Guid("B90AE3BB-A804-4CD5-9D83-E01E1F5B1189"), CoClass(typeof(ELVENOArcEllipseClass))]
    public interface ELVENOArcEllipse : IEFIArcEllipse
    {
    }

    /// <summary>
    /// The helix wrapper adds tool-offset approximations: ApproximationContournage takes a mode
    /// code and a tool radius, and ApproximationCentreOutil takes only the two tolerances.
    /// </summary>
    [ComImport, Guid("4EA16506-2214-4927-BA89-D73AE659DA6D"), CoClass(typeof(ELVENOArcHeliceClass))]
    public interface ELVENOArcHelice : IEFIArcHelice
    {
    }

    /// <summary>
    /// Like the ellipse, the parabola round-trips its state through a VARIANT array, so
    /// InitArcParabole must receive the layout that getParaboleDataArray produces.
    /// </summary>
    [ComImport, Guid("717875FF-958C-44A1-977F-3C710D2BA1F8"), CoClass(typeof(ELVENOArcParaboleClass))]
    public interface ELVENOArcParabole : IEFIArcParabole
    {
    }

    /// <summary>
    /// Its Init3Points returns nothing, unlike the arc's, so the only circle initialiser here that
    /// reports success is InitApproximation, which returns a Boolean.
    /// </summary>
    [ComImport, Guid("E5FDDD46-6585-4E55-8633-4C8E631064A4"), CoClass(typeof(ELVENOAreteCercleClass))]
    public interface ELVENOAreteCercle : IEFIAreteCercle
    {
    }

    /// <summary>
    /// ELVENOArreteClass returns this type from Copie and Offset, so each copy or offset edge comes
    /// back as a separate COM object. Its attribute-list members are reached only by casting to
    /// IEFIAttributList, because that interface is not a base here.
    /// </summary>
    [ComImport, Guid("64DED062-13FD-43B5-B4BF-B96A055FCE4F"), CoClass(typeof(ELVENOArreteClass))]
    public interface ELVENOArrete : IEFIArrete
    {
    }

    [ComImport, Guid("AB403F05-03E3-4524-9A6B-6F415365D4AC"), CoClass(typeof(ELVENOAttExtensionClass))]
    public interface ELVENOAttExtension : IEFIAttExtension
    {
    }

    [ComImport, Guid("335F34C8-E545-483F-B323-D80FE1F1D412"), CoClass(typeof(ELVENOAttGLSelectionClass))]
    public interface ELVENOAttGLSelection : IEFIAttGLSelection
    {
    }

    [ComImport, Guid("D8E82B4B-C1F1-47D9-BA4B-BBFA2BCF2005"), CoClass(typeof(ELVENOAttPersistentExtensionClass))]
    public interface ELVENOAttPersistentExtension : IEFIAttPersistentExtension
    {
    }

    [ComImport, Guid("46EF97EF-62C8-4FE7-AEA3-0E30B42C6E66"), CoClass(typeof(ELVENOAttSWSelAreteClass))]
    public interface ELVENOAttSWSelArete : IEFIAttSWSelArete
    {
    }

    [ComImport, Guid("0C7151B8-A546-41B7-B287-807967244AAB"), CoClass(typeof(ELVENOAttSimulationEMClass))]
    public interface ELVENOAttSimulationEM : IEFIAttSimulationEM
    {
    }

    [ComImport, Guid("9F92DEB0-6BD2-4466-829D-BDF94ECA91AE"), CoClass(typeof(ELVENOAttUNIWINClass))]
    public interface ELVENOAttUNIWIN : IEFIAttUNIWIN
    {
    }

    [ComImport, Guid("787F7838-7612-457B-9DD5-EC0EB88BB160"), CoClass(typeof(ELVENOBezier3Class))]
    public interface ELVENOBezier3 : IEFIBezier3
    {
    }

    [ComImport, Guid("31E0BA3A-7F07-4966-9B1A-227C42A3C28F"), CoClass(typeof(ELVENOBezierR2Class))]
    public interface ELVENOBezierR2 : IEFIBezierR2
    {
    }

    [ComImport, Guid("C55552CD-F857-4A7D-8FEA-FEC98D6CB0CF"), CoClass(typeof(ELVENOBoxClass))]
    public interface ELVENOBox : IEFIBox
    {
    }

    [ComImport, Guid("91B56B06-12EF-4EC2-97D9-694FD210E48E"), CoClass(typeof(ELVENOBrutEMClass))]
    public interface ELVENOBrutEM : IEFIBrutEM
    {
    }

    [ComImport, Guid("D085D9B8-78FB-4A61-8A7C-B3837095CCC3"), CoClass(typeof(ELVENOCercleClass))]
    public interface ELVENOCercle : IEFICercle
    {
    }

    /// <summary>
    /// Copie on the coding-attribute class returns IEFIAttribut rather than this interface, so a
    /// copy must be cast back before coding members can be used.
    /// </summary>
    [ComImport, Guid("1DE78F06-E342-4187-A9A8-B1919893D0E8"), CoClass(typeof(ELVENOCodageAttributClass))]
    public interface ELVENOCodageAttribut : IEFICodageAttribut
    {
    }

    /// <summary>
    /// The coordinate-system wrapper's Copie returns this interface, so the copy is typed the same
    /// as the original and needs no cast.
    /// </summary>
    [ComImport, Guid("7CB1FDFB-482A-4F08-AF73-936F41E91AD5"), CoClass(typeof(ELVENOCoordSysClass))]
    public interface ELVENOCoordSys : IEFICoordSys
    {
    }

    /// <summary>
    /// ProjectionSurPlan and Copie both return this interface, so a projection produces a new line
    /// and leaves the original as it was.
    /// </summary>
    [ComImport, Guid("09EC2FE9-263D-4548-858D-7CB57EC50889"), CoClass(typeof(ELVENODroiteClass))]
    public interface ELVENODroite : IEFIDroite
    {
    }

    [ComImport, Guid("25385449-9516-424F-BC76-FA91CADCFFDA"), CoClass(typeof(ELVENOFinishingClass))]
    public interface ELVENOFinishing : IEFIFinishing
    {
    }

    [ComImport, Guid("7D13C3AD-952A-4B47-83EA-60809E738931"), CoClass(typeof(ELVENOHeightMapClass))]
    public interface ELVENOHeightMap : IEFIHeightMap
    {
    }

    [ComImport, Guid("D824AE34-BA9B-4DF0-81E4-AF34D715E90D"), CoClass(typeof(ELVENOIntersectionPointClass))]
    public interface ELVENOIntersectionPoint : IEFIIntersectionPoint
    {
    }

    [ComImport, Guid("817CF084-F75C-4455-9784-2F396B617C55"), CoClass(typeof(ELVENOMedialAxisClass))]
    public interface ELVENOMedialAxis : IEFIMedialAxis
    {
    }

    [ComImport, Guid("023DF655-1B19-446A-806B-E12500EA1CCC"), CoClass(typeof(ELVENOMeshClass))]
    public interface ELVENOMesh : IEFIMesh
    {
    }

    [ComImport, Guid("75C30B73-DF3F-4D58-8692-7221AD4F7261"), CoClass(typeof(ELVENOModeleGeomUtilClass))]
    public interface ELVENOModeleGeomUtil : IEFIModeleGeomUtil
    {
    }

    [ComImport, Guid("5F051692-0F88-4C37-A785-C66883D7AE0D"), CoClass(typeof(ELVENONurbsClass))]
    public interface ELVENONurbs : IEFINurbs
    {
    }

    [ComImport, Guid("393E639A-465D-4805-AC54-289F06B1DEA6"), CoClass(typeof(ELVENOOutilEMClass))]
    public interface ELVENOOutilEM : IEFIOutilEM
    {
    }

    /// <summary>
    /// This is the point type that every point parameter in the arc, edge and line wrappers
    /// expects; it is marshalled as an interface pointer.
    /// </summary>
    [ComImport, Guid("1816CEA5-625C-4383-89B7-770081E896BD"), CoClass(typeof(ELVENOPointClass))]
    public interface ELVENOPoint : IEFIPoint
    {
    }

    [ComImport, Guid("76A520EA-73C2-4D6A-8A3A-EE486A6439C7"), CoClass(typeof(ELVENORectClass))]
    public interface ELVENORect : IEFIRect
    {
    }

    [ComImport, Guid("807C55D1-3FCF-43F8-B1DE-88BDD732C04B"), CoClass(typeof(ELVENORegionClass))]
    public interface ELVENORegion : IEFIRegion
    {
    }

    [ComImport, Guid("D966529B-14A0-426B-9373-53F89A6FDDC7"), CoClass(typeof(ELVENORestRoughingClass))]
    public interface ELVENORestRoughing : IEFIRestRoughing
    {
    }

    [ComImport, Guid("7E2FC8FE-135F-4E2D-960A-666883A962DD"), CoClass(typeof(ELVENORoughingClass))]
    public interface ELVENORoughing : IEFIRoughing
    {
    }

    [ComImport, Guid("940B8B37-C47D-42DA-A7B7-9884EF36C36D"), CoClass(typeof(ELVENOSpline3Class))]
    public interface ELVENOSpline3 : IEFISpline3
    {
    }

    [ComImport, Guid("7C8E46F5-AFA8-4EE5-A986-21B38F8DD5D8"), CoClass(typeof(ELVENOStaticMeshClass))]
    public interface ELVENOStaticMesh : IEFIStaticMesh
    {
    }

    /// <summary>
    /// Vectors of this type are passed as the normal to InitNormaleCentreRayon and returned by
    /// getNormale. IsPlane takes one by reference and fills it with the plane normal.
    /// </summary>
    [ComImport, Guid("52BCBDE3-018F-46A4-B2F2-8E9EC1E5F86A"), CoClass(typeof(ELVENOVecteurClass))]
    public interface ELVENOVecteur : IEFIVecteur
    {
    }
}
