// Stand-in for the CalroRix type library, the interop assembly of the native CalroRix 2D/3D viewer
// controls (ActiveX, Windows only). It holds only what the AxCalroRix wrappers use: the interfaces they
// call on the attached control, with those members, and the event interfaces their multicasters
// implement. The renderer itself is not rebuilt: under Mono no control attaches, so none of these
// members is ever reached.
using System.Runtime.InteropServices;

namespace CalroRix
{
    /// <summary>
    /// Declared without ComImport or Guid, these are plain .NET interfaces in this stub, so a COM
    /// object could not be cast to them. The interfaces that a type-library interop assembly
    /// generates carry both attributes, and a cast to them is resolved through QueryInterface on
    /// the native object.
    /// </summary>
    public interface IEFI2DGLBitmapContext
    {
        [DispId(9)] double DPIResolution { get; set; }
        [DispId(10)] object BackColor { get; set; }
        void ViewRect(object rect, double surplus);
        void Add(object newTrace, int mode);
        void CreateBitmap(string filename);
        int CreateContexte(int w, int h);
        void CreateJPG(string tempBMPFile, string jPGFile, int jPEGQuality);
        void CreateGIF(string tempBMPFile, string gIFFile);
        void CreatePNG(string tempBMPFile, string pNGFile);
        stdole.IPictureDisp GetPictureDisp();
    }

    public interface IEFI3DGLBitmapContext
    {
        [DispId(9)] bool LineAntialiasing { get; set; }
        [DispId(10)] bool PointAntialiasing { get; set; }
        [DispId(11)] bool MultiSampleAntialiasing { get; set; }
        [DispId(12)] object AmbientLightProperty { get; set; }
        [DispId(13)] object DirectionLight1Property { get; set; }
        [DispId(14)] object DirectionLight2Property { get; set; }
        [DispId(15)] object BackColor { get; set; }
        [DispId(17)] bool GradientBackground { get; set; }
        [DispId(19)] double DPIResolution { get; set; }
        void Add(object newObject, int mode);
        void CreateBitmap(string filename);
        int CreateContext(int w, int h);
        void CreateJPG(string tempBMPFile, string jPGFile, int jPEGQuality);
        void ViewParams(object box, double surplus, ref object xFormView);
        void CreateGIF(string tempBMPFile, string gIFFile);
        void CreatePNG(string tempBMPFile, string pNGFile);
        stdole.IPictureDisp GetPictureDisp();
        void RemoveAll();
        void setGradientColor(float r, float g, float b);
    }

    public interface IEFIVue2D
    {
    }

    public interface IEFIVue2DChild
    {
    }

    public interface IEFIVue3D
    {
        [DispId(14)] short MouseMode { get; set; }
        [DispId(25)] object AmbientLightProperty { get; set; }
        [DispId(26)] object DirectionLight1Property { get; set; }
        [DispId(27)] object DirectionLight2Property { get; set; }
        [DispId(28)] int DrawLights { get; set; }
        [DispId(32)] object XFormView { get; }
        [DispId(33)] bool LineAntialiasing { get; set; }
        [DispId(34)] bool PointAntialiasing { get; set; }
        [DispId(35)] bool MultiSampleAntialiasing { get; set; }
        [DispId(37)] double PickSize { get; set; }
        [DispId(39)] bool DrawCursor { get; set; }
        [DispId(41)] double ProfondeurDessin { get; set; }
        [DispId(46)] int hWnd { get; }
        [DispId(47)] bool SelectSuperpose { get; set; }
        [DispId(48)] bool WindowSelection { get; set; }
        [DispId(49)] bool MiddleButtonActive { get; set; }
        [DispId(50)] bool GradientBackground { get; set; }
        [DispId(52)] bool DrawCoordSys { get; set; }
        [DispId(53)] bool MiddleButtonInverse { get; set; }
        [DispId(54)] double MiddleButtonAcceleration { get; set; }
        void VueXYp(double surplus);
        void VueXYm(double surplus);
        void VueXZp(double surplus);
        void VueXZm(double surplus);
        void VueYZp(double surplus);
        void VueYZm(double surplus);
        void TranslateH(double h);
        void TranslateV(double v);
        void TranslateP(double p);
        void Zoom(double coeff);
        void RotateA(double angle);
        void RotateH(double angle);
        void RotateV(double angle);
        void initView(double surplus);
        void Add(object newTrace, int drawing_mode);
        void Remove(object item);
        void Repaint();
        void UpdateParams();
        void LastView();
        void RemoveAll();
        void ZoomTotal(double surplus);
        int Count();
        void EditAmbiantLight();
        double getWindowScale();
        void VueTournage(double surplus);
        void setBackground(float r, float g, float b);
        void AddSelection(object objSelection);
        object getPixelPlanIntersection(int x, int y, object plan);
        void setCursorPos(double x, double y, double z);
        void setViewBox(object box);
        object getSelectionUnderMouse(int x, int y);
        void RemoveAllSelection();
        void RemoveSelection(object item);
        void setGradientColor(float r, float g, float b);
        void ViewCubeFacet(int facet, double surplus);
    }

    public interface IEFIGLBitmap
    {
        [DispId(1)] object Picture { get; set; }
        [DispId(4)] bool Transparent { get; set; }
        [DispId(5)] int Priorite { get; set; }
        [DispId(7)] int largeur { get; }
        [DispId(8)] int hauteur { get; }
        void setPosition(double x, double y, double z);
        void setTransparentColor(int r, int g, int b);
        void setOrigine(double x, double y);
        object Copie();
        void getPosition(ref double x, ref double y, ref double z);
    }

    public interface IEFIGLTexte
    {
        [DispId(6)] int Priorite { get; set; }
        [DispId(7)] string Texte { get; set; }
        [DispId(8)] int HauteurPixels { get; set; }
        [DispId(9)] int NomSelection { get; set; }
        [DispId(10)] int TypeSelection { get; set; }
        [DispId(11)] bool PushTypeSelection { get; set; }
        [DispId(12)] bool ToujoursLisible { get; set; }
        [DispId(15)] int TypeCotation { get; set; }
        [DispId(16)] double DecalageCotation { get; set; }
        [DispId(17)] int DecalageTexteCotationPX { get; set; }
        [DispId(18)] int AjoutCotationPX { get; set; }
        [DispId(19)] int LongueurFlecheCotationPX { get; set; }
        [DispId(20)] double Value { get; set; }
        [DispId(21)] bool IsNumeric { get; set; }
        [DispId(23)] bool UseNumericSize { get; set; }
        void setColor(double r, double g, double b, double alpha);
        void setPosition(double x, double y, double z, int reference);
        void getPosition(out double x, out double y, out double z, out int reference);
        void setPointsCotation(double x1, double y1, double z1, double x2, double y2, double z2);
        object GetPixelRect();
        object Copie();
    }

    public interface IEFIGLTriangle
    {
        [DispId(6)] int Priority { get; set; }
        void setPoint(int index, double x, double y, double z);
        void setColor(double r, double g, double b, double alpha);
        void setNormale(int index, double x, double y, double z);
        void getPoint(int index, ref double x, ref double y, ref double z);
        void getNormale(int index, ref double x, ref double y, ref double z);
        void setMaterial(double r, double g, double b, double alpha, double ambiant, double diffuse, double specular, double _Shininess, double emissive);
    }

    public interface _IEFIVue3DEvents
    {
        void MouseDown(int button, int x, int y);
        void MouseMove(int key, int x, int y);
        void MouseSelection(int key, int x, int y, object selection);
        void MouseOn(int key, int x, int y, object selection);
        void MouseUp(int button, int x, int y);
        void WindowSelection(int key, object box, object selection);
    }

    public interface _IEFIVue2DEvents
    {
        void MouseDown(int button, double x, double y);
        void PlusProche(double t, object pC, object pP, object v, object a);
        void MouseMove(double x, double y);
        void MouseUp(int button, double x, double y);
        void MouseSelection(object selection);
        void MouseOn(object m_On);
        void MouseSelectionDblClick(object m_On);
        void MouseLeave();
        void MouseSelection2(int key, double x, double y, object selection);
        void WindowSelection(int key, object rect, object selection);
        void MouseOn2(int key, double x, double y, object selection);
        void KeyDown(int keyValue, sbyte controlDown, sbyte altDown, sbyte shiftDown);
        void KeyUp(int keyValue, sbyte controlDown, sbyte altDown, sbyte shiftDown);
    }
}
