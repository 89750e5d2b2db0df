/*
 * Wraps three COM controls as Windows Forms controls. Each wrapper holds a typed reference to its
 * control's COM interface and forwards every property and method to it unchanged. AxHost creates
 * the COM instance from the class id given to the base constructor, then calls AttachInterfaces,
 * which casts the object from GetOcx into that interface. Until that cast succeeds the reference
 * stays null, and every member throws InvalidActiveXStateException instead of forwarding.
 * GetPictureDisp is the only member that converts a value: it turns the COM picture into a
 * System.Drawing.Image.
 */
namespace AxCalroRix
{
    /// <summary>
    /// The class id in this attribute and the string passed to the base constructor are the same
    /// value. If one is changed, the other must be changed to match. DesignTimeVisible(true) lets
    /// the wrapper appear on forms in the designer.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{33d72e01-e6ab-4eba-ab56-75554a09e4a6}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxELVENO2DGLBitmapContext : System.Windows.Forms.AxHost {
        /// <summary>
        /// Stays null until AttachInterfaces casts the created COM object. It also stays null if
        /// that cast throws, because the exception is caught. Every member checks this field first.
        /// </summary>
        private CalroRix.IEFI2DGLBitmapContext ocx;
        /// <summary>
        /// Passing the class id to AxHost only records which COM class to create. The instance is
        /// created later, when AxHost creates the control, so calls made right after construction
        /// find ocx still null.
        /// </summary>
        public AxELVENO2DGLBitmapContext() : 
                base("33d72e01-e6ab-4eba-ab56-75554a09e4a6") {
        }
        /// <summary>
        /// The DispId is the COM dispatch id for this member on the control's interface. Hidden
        /// stops the form designer from writing the value into generated code, so it is never
        /// restored from a designer file.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double DPIResolution {
            get {
                // This guard appears in every member of all three wrappers. It throws with the
                // member name and the access kind (get, set or invoke), so the exception shows
                // which call was made before the control was attached.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DPIResolution", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DPIResolution;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DPIResolution", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DPIResolution = value;
            }
        }
        /// <summary>
        /// Forwards to the COM control's BackColor under a different name, because AxHost already
        /// inherits Control.BackColor typed as Color. This one takes and returns object and passes
        /// it through without conversion.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual object CtlBackColor {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackColor;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackColor = value;
            }
        }
        /// <summary>
        /// Both arguments go to the control unchecked. The wrapper does not validate rect's type or
        /// surplus's range, so any rejection comes from the COM side as an exception.
        /// </summary>
        public virtual void ViewRect(object rect, double surplus) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ViewRect", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ViewRect(rect, surplus);
        }
        /// <summary>
        /// The mode value is forwarded as a plain int. This wrapper defines no constants for it, so
        /// valid values depend only on the COM control.
        /// </summary>
        public virtual void Add(object newTrace, int mode) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Add", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Add(newTrace, mode);
        }
        /// <summary>
        /// The filename is passed straight to the control. The wrapper does not check the path and
        /// creates no file itself.
        /// </summary>
        public virtual void CreateBitmap(string filename) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateBitmap", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CreateBitmap(filename);
        }
        /// <summary>
        /// Returns the control's int result as is, and forwards w and h without range checks. The
        /// 3D wrapper spells the matching method CreateContext, so code moved between the two
        /// wrappers must use the right name.
        /// </summary>
        public virtual int CreateContexte(int w, int h) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateContexte", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreateContexte(w, h);
        }
        /// <summary>
        /// Takes both a temporary BMP path and the JPG target path. The quality value reaches the
        /// control without clamping or validation.
        /// </summary>
        public virtual void CreateJPG(string tempBMPFile, string jPGFile, int jPEGQuality) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateJPG", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CreateJPG(tempBMPFile, jPGFile, jPEGQuality);
        }
        /// <summary>
        /// Forwards the temporary BMP path and the GIF target path unchanged, in that order.
        /// </summary>
        public virtual void CreateGIF(string tempBMPFile, string gIFFile) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateGIF", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CreateGIF(tempBMPFile, gIFFile);
        }
        public virtual void CreatePNG(string tempBMPFile, string pNGFile) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreatePNG", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CreatePNG(tempBMPFile, pNGFile);
        }
        /// <summary>
        /// The COM control returns a stdole picture. AxHost.GetPictureFromIPicture converts it to a
        /// managed Image, so callers never handle the COM picture object.
        /// </summary>
        public virtual System.Drawing.Image GetPictureDisp() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPictureDisp", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            stdole.IPictureDisp pic;
            pic = this.ocx.GetPictureDisp();
            return System.Windows.Forms.AxHost.GetPictureFromIPicture(pic);
        }
        /// <summary>
        /// AxHost calls this once the COM instance exists. A failed cast is caught and ignored,
        /// which leaves ocx null, so later calls fail through the null guards rather than here.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((CalroRix.IEFI2DGLBitmapContext)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
    }
    
    /// <summary>
    /// Uses the same wrapper pattern as the 2D class, but with its own class id and interface. It
    /// has more members: antialiasing, lighting and background settings.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{0e306ee7-e505-4d66-b49e-4436ffdf1ad9}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxELVENO3DGLBitmapContext : System.Windows.Forms.AxHost {
        /// <summary>
        /// Same null-until-attached rule as the 2D wrapper's field, but typed to the 3D interface.
        /// </summary>
        private CalroRix.IEFI3DGLBitmapContext ocx;
        public AxELVENO3DGLBitmapContext() : 
                base("0e306ee7-e505-4d66-b49e-4436ffdf1ad9") {
        }
        /// <summary>
        /// The three antialiasing flags are independent bool properties. Each one forwards get and
        /// set straight to the control, and the wrapper keeps no cached state.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool LineAntialiasing {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LineAntialiasing", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LineAntialiasing;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LineAntialiasing", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LineAntialiasing = value;
            }
        }
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual bool PointAntialiasing {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PointAntialiasing", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PointAntialiasing;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PointAntialiasing", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PointAntialiasing = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool MultiSampleAntialiasing {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MultiSampleAntialiasing", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MultiSampleAntialiasing;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MultiSampleAntialiasing", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MultiSampleAntialiasing = value;
            }
        }
        /// <summary>
        /// The lighting properties, this one and the two directional ones, are typed object.
        /// Whatever the control returns or accepts passes through without conversion.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual object AmbientLightProperty {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AmbientLightProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AmbientLightProperty;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AmbientLightProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AmbientLightProperty = value;
            }
        }
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual object DirectionLight1Property {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectionLight1Property", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DirectionLight1Property;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectionLight1Property", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DirectionLight1Property = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual object DirectionLight2Property {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectionLight2Property", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DirectionLight2Property;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DirectionLight2Property", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DirectionLight2Property = value;
            }
        }
        /// <summary>
        /// The dispatch id here is 15, while the 2D wrapper uses 10 for the same name. Dispatch ids
        /// belong to each interface, so they cannot be copied between wrappers.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual object CtlBackColor {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BackColor;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlBackColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BackColor = value;
            }
        }
        /// <summary>
        /// Only toggles the gradient. The gradient color is set separately through
        /// setGradientColor, which forwards three float components.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        public virtual bool GradientBackground {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GradientBackground", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.GradientBackground;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GradientBackground", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.GradientBackground = value;
            }
        }
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double DPIResolution {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DPIResolution", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DPIResolution;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DPIResolution", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DPIResolution = value;
            }
        }
        /// <summary>
        /// Has the same shape as the 2D Add, object plus int mode. The object goes to this
        /// control's own interface, though, not the 2D one.
        /// </summary>
        public virtual void Add(object newObject, int mode) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Add", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Add(newObject, mode);
        }
        public virtual void CreateBitmap(string filename) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateBitmap", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CreateBitmap(filename);
        }
        /// <summary>
        /// Returns the control's int result unchanged, and forwards w and h without checks.
        /// </summary>
        public virtual int CreateContext(int w, int h) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateContext", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreateContext(w, h);
        }
        public virtual void CreateJPG(string tempBMPFile, string jPGFile, int jPEGQuality) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateJPG", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CreateJPG(tempBMPFile, jPGFile, jPEGQuality);
        }
        /// <summary>
        /// xFormView is passed by ref. After the call, the caller's variable holds whatever the COM
        /// control wrote back, which may differ from the object passed in.
        /// </summary>
        public virtual void ViewParams(object box, double surplus, ref object xFormView) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ViewParams", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ViewParams(box, surplus, ref xFormView);
        }
        /// <summary>
        /// Forwards the temporary BMP path and the GIF target path unchanged. It behaves exactly
        /// like the 2D wrapper's CreateGIF.
        /// </summary>
        public virtual void CreateGIF(string tempBMPFile, string gIFFile) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateGIF", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CreateGIF(tempBMPFile, gIFFile);
        }
        public virtual void CreatePNG(string tempBMPFile, string pNGFile) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreatePNG", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CreatePNG(tempBMPFile, pNGFile);
        }
        /// <summary>
        /// Uses the same conversion as the 2D wrapper: the COM picture is turned into a managed
        /// Image before it is returned.
        /// </summary>
        public virtual System.Drawing.Image GetPictureDisp() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPictureDisp", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            stdole.IPictureDisp pic;
            pic = this.ocx.GetPictureDisp();
            return System.Windows.Forms.AxHost.GetPictureFromIPicture(pic);
        }
        /// <summary>
        /// Takes no arguments and forwards straight to the control. The wrapper itself holds no
        /// collection that would need clearing.
        /// </summary>
        public virtual void RemoveAll() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RemoveAll", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.RemoveAll();
        }
        /// <summary>
        /// The three float components are forwarded without range checks.
        /// </summary>
        public virtual void setGradientColor(float r, float g, float b) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("setGradientColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.setGradientColor(r, g, b);
        }
        /// <summary>
        /// Same attach rule as the 2D wrapper: a cast failure is caught, and ocx stays null.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((CalroRix.IEFI3DGLBitmapContext)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
    }
    
    /// <summary>
    /// Declares no forwarding members of its own. Code using it gets only what AxHost provides,
    /// such as GetOcx, plus its own class id.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{b8169ace-21b2-4a05-9a0d-5dc83ab4b1ad}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    public class AxTeltaRen2DChild : System.Windows.Forms.AxHost {
        /// <summary>
        /// Typed to a third COM interface. It is assigned in AttachInterfaces, and it stays null if
        /// that cast fails.
        /// </summary>
        private CalroRix.IEFIVue2DChild ocx;
        public AxTeltaRen2DChild() : 
                base("b8169ace-21b2-4a05-9a0d-5dc83ab4b1ad") {
        }
        /// <summary>
        /// Follows the same attach pattern as the other two wrappers. The cast is attempted when
        /// AxHost attaches, and any exception is swallowed.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                this.ocx = ((CalroRix.IEFIVue2DChild)(this.GetOcx()));
            }
            catch (System.Exception) {
            }
        }
    }
}
