/*
 * Declares COM interop contracts through which managed code drives externally implemented objects:
 * 2D drawing attributes, a display list, mesh and transform attributes, a clearing tool, a height
 * map, intersections and a medial-axis computation. Each interface is bound to its COM counterpart
 * by GUID, and every method body is supplied by the runtime's interop layer, which forwards each
 * call to the COM object behind the reference. No state is held here, and any required call order
 * is left to the implementing object.
 */
namespace TelvaBex
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// The GUID must match the native interface identifier exactly, since the runtime uses it when
    /// a COM object is cast to this type; FDual makes members reachable both through the vtable and
    /// by DispId through IDispatch.
    /// </summary>
    [Guid("FA07CD44-713A-4C8D-B043-5340A3BAD019")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImportAttribute()]
    public interface IEFIGL2DAttribut
    {
        
        /// <summary>
        /// Declaration order, not the DispId, fixes each member's vtable slot after the IUnknown
        /// and IDispatch slots, so members must not be reordered or inserted here unless the native
        /// layout changes the same way.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setColor(double R, double g, double b, double alpha);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setStipple(int factor, int pattern);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Enable();
        
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Disable();
        
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short Egale([MarshalAs(UnmanagedType.Interface)] EFIGL2DAttribut Att);
        
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void getColor(ref double R, ref double g, ref double b, ref double alpha);
        
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void getStipple(ref int factor, ref int pattern);
        
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setColor255(int R, int g, int b, int A);
    }
    
    /// <summary>
    /// FNonExtensible marks the dispatch member set as fixed, so late-bound callers cannot rely on
    /// members beyond those in the type library.
    /// </summary>
    [Guid("91BBFBD4-E8F8-46AB-9666-92F67A4D271C")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImportAttribute()]
    public interface IEFIGLDisplayList
    {
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Add([MarshalAs(UnmanagedType.IDispatch)] object pObject);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool Remove([MarshalAs(UnmanagedType.IDispatch)] object pObject);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
    }
    
    [Guid("33E97CF1-10D1-446D-9D37-25634D0A0483")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImportAttribute()]
    public interface IEFIGLMeshAttribut
    {
        
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Enable();
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Disable();
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void InitMaterial([MarshalAs(UnmanagedType.Struct)] object VMat);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetMaterial();
    }
    
    [Guid("6A2AB394-53F6-43DA-AAB4-D6AAC621C7B9")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImportAttribute()]
    public interface IEFIGLTool
    {
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GlClear();
    }
    
    [Guid("08A6919A-4E44-4CC6-AB9A-E2B1003571BB")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImportAttribute()]
    public interface IEFIGLTransformAttribut
    {
        
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Enable();
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Disable();
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setXForm([MarshalAs(UnmanagedType.Struct)] object XF);
    }
    
    [Guid("7D13C3AD-952A-4B47-83EA-60809E738931")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImportAttribute()]
    public interface IEFIHeightMap
    {
        
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
    }
    
    [Guid("4871B3B7-522F-47F7-A3AE-9E29FDE9C58D")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImportAttribute()]
    public interface IEFIIntersection
    {
        
        [DispId(1)]
        int Type
        {
            [DispId(1)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
    }
    
    [Guid("D824AE34-BA9B-4DF0-81E4-AF34D715E90D")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImportAttribute()]
    public interface IEFIIntersectionPoint
    {
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setPoint(double X, double Y, double Z);
    }
    
    [Guid("817CF084-F75C-4455-9784-2F396B617C55")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [ComImportAttribute()]
    public interface IEFIMedialAxis
    {
        
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ComputeVoronoi(double density);
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Initialize([MarshalAs(UnmanagedType.IDispatch)] object pObject);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ComputeMedialAxis(double Tolerance, double MaxCornerAngle);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetMedialAxisPLines();
    }
}
