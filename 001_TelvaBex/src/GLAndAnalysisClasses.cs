/*
 * Declares COM-imported classes for graphics attributes, display lists, a clear tool, height maps,
 * intersection points and medial-axis work. Every class body holds only extern signatures, and the
 * runtime routes each call to the COM object created from that class's Guid. Constructing one of
 * these classes with new asks COM to activate that CLSID, so the native component must be
 * registered or creation fails. Marshalling attributes fix how arguments cross the boundary:
 * IDispatch for plain object parameters, VARIANT for Struct-marked objects, and pointers for ref
 * parameters.
 */
namespace TelvaBex
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// ClassInterfaceType.None stops the runtime from generating a class interface, so callers
    /// reach these members through the interfaces the class lists.
    /// </summary>
    [Guid("491557B7-4809-4EAB-BBF2-1331D00DFCF1")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class EFIGL2DAttributClass : IEFIGL2DAttribut, EFIGL2DAttribut, IEFIAttribut
    {
        
        /// <summary>
        /// The DispId is the identifier that late-bound callers use through IDispatch; the extern
        /// InternalCall body means the runtime, not managed code, carries out the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void setColor(double R, double g, double b, double alpha);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void setStipple(int factor, int pattern);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void Enable();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        public virtual extern void Disable();
        
        /// <summary>
        /// The other attribute crosses the boundary as a COM interface pointer, and the short
        /// result is produced entirely by the native side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        public virtual extern short Egale([MarshalAs(UnmanagedType.Interface)] EFIGL2DAttribut Att);
        
        /// <summary>
        /// Each ref double marshals as a pointer, so the native code writes the four components
        /// back into the caller's variables, which C# requires to be assigned before the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(9)]
        public virtual extern void getColor(ref double R, ref double g, ref double b, ref double alpha);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(11)]
        public virtual extern void getStipple(ref int factor, ref int pattern);
        
        /// <summary>
        /// Unlike setColor, this overload takes int components, and it also has its own DispId.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(13)]
        public virtual extern void setColor255(int R, int g, int b, int A);
        
        /// <summary>
        /// The copy returns as an interface pointer typed only as IEFIAttribut, not as the 2D
        /// attribute interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IEFIAttribut Copie();
    }
    
    [Guid("36A6FB5F-C297-42A7-8B4E-1E3D9DD01D8C")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class EFIGLDisplayListClass : IEFIGLDisplayList, EFIGLDisplayList
    {
        
        /// <summary>
        /// Add and Remove pass their argument as IDispatch, so it must be an object that can supply
        /// that interface; the bool results come from the native call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern bool Add([MarshalAs(UnmanagedType.IDispatch)] object pObject);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern bool Remove([MarshalAs(UnmanagedType.IDispatch)] object pObject);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void Clear();
    }
    
    [Guid("355BB17B-BC3B-47AE-BE06-6F69CB5978E7")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class EFIGLMeshAttributClass : IEFIGLMeshAttribut, EFIGLMeshAttribut
    {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Enable();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void Disable();
        
        /// <summary>
        /// UnmanagedType.Struct marshals the object as a VARIANT, so VMat may hold any value a
        /// VARIANT can carry.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void InitMaterial([MarshalAs(UnmanagedType.Struct)] object VMat);
        
        /// <summary>
        /// The material comes back as a VARIANT unpacked into object, so callers check its runtime
        /// type before using it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetMaterial();
    }

    [Guid("22D63435-273E-4FBF-84D5-9AD13710253E")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class EFIGLToolClass : IEFIGLTool, EFIGLTool
    {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void GlClear();
    }
    
    [Guid("5DE4AC6E-9B5D-48E7-A498-3AC9A4650177")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class EFIGLTransformAttributClass : IEFIGLTransformAttribut, EFIGLTransformAttribut
    {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Enable();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void Disable();
        
        /// <summary>
        /// The transform is passed as a VARIANT in the same way as the mesh material, so any
        /// managed value that converts to a VARIANT is accepted at compile time.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void setXForm([MarshalAs(UnmanagedType.Struct)] object XF);
    }
    
    [Guid("17005D06-24A4-468A-81BB-0B82115E50E5")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class ELVENOHeightMapClass : IEFIHeightMap, ELVENOHeightMap
    {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void Clear();
    }
    
    [Guid("91C81845-3AEA-4089-A56A-B205CF645BEA")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class ELVENOIntersectionPointClass : IEFIIntersectionPoint, ELVENOIntersectionPoint
    {
        
        /// <summary>
        /// The three coordinates pass by value, and nothing is returned to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void setPoint(double X, double Y, double Z);
    }
    
    [Guid("C12D3D6C-2CE5-4FCB-9686-37D1F4B79852")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class ELVENOMedialAxisClass : IEFIMedialAxis, ELVENOMedialAxis
    {
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1)]
        public virtual extern void ComputeVoronoi(double density);
        
        /// <summary>
        /// The input object is handed over as an IDispatch pointer, the same way as items added to
        /// a display list.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(2)]
        public virtual extern void Initialize([MarshalAs(UnmanagedType.IDispatch)] object pObject);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void ComputeMedialAxis(double Tolerance, double MaxCornerAngle);
        
        /// <summary>
        /// The polylines come back as a single VARIANT, so callers must inspect its runtime type to
        /// read them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetMedialAxisPLines();
    }
}
