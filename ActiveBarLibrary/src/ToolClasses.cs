/*
 * Declares managed wrappers for a COM toolbar library. ToolsClass is a collection of tools and
 * ToolClass is a single tool. Both are ComImport classes: every extern member is forwarded by the
 * runtime to the registered COM object that its Guid identifies, so no logic runs in managed code.
 * Calls such as Item, Add, CreateTool and ItemById return Tool interfaces, which callers then use
 * through ToolClass members. Insert, InsertTool, DeleteTool and CopyTo pass Tool or Tools
 * instances back into the collection. The three enums supply integer codes that carry their own
 * type-library Guids.
 */
namespace ActiveBarLibrary
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security;
    using stdole;

    /// <summary>
    /// TypeLibType 2 marks the coclass as creatable, and ClassInterface 0 means no extra class
    /// interface is generated. DefaultMember makes Item the default member for late-bound callers.
    /// </summary>
    [ComImport, DefaultMember("Item"), TypeLibType((short) 2), ClassInterface((short) 0), Guid("A5A2D821-59D0-11D0-9C48-00A0C90F29FC")]
    public class ToolsClass : ITools, Tools, IEnumerable
    {
        /// <summary>
        /// Index is marshaled by reference as a VARIANT, so any boxed value can be passed; the COM
        /// object decides which kinds of key select a tool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0)]
        public virtual extern Tool Item([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// The result is a 16-bit short, so the count it can report ranges from 0 to 32767.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        public virtual extern short Count();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        public virtual extern Tool Add([In] int ToolID, [In, MarshalAs(UnmanagedType.BStr)] string Name);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] ref object Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x44)]
        public virtual extern void RemoveAll();
        /// <summary>
        /// TypeLibFunc 0x40 is the hidden function flag, so this member and the others that carry
        /// it stay out of object browsers but remain callable. fClone reaches the COM object
        /// unchanged.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(0x45), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void InsertTool([In] int Index, [In, MarshalAs(UnmanagedType.Interface)] Tool pTool, [In] bool fClone);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2a), TypeLibFunc((short) 0x40)]
        public virtual extern Tool CreateTool();
        /// <summary>
        /// pStream crosses as a raw IUnknown pointer, so the managed side does no type check on it.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(0x42), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Exchange([In, MarshalAs(UnmanagedType.IUnknown)] object pStream, [In] bool save);
        [TypeLibFunc((short) 0x40), DispId(0x48), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DeleteTool([In, MarshalAs(UnmanagedType.Interface)] Tool pTool);
        [TypeLibFunc((short) 0x40), DispId(0x2e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void CopyTo([In, MarshalAs(UnmanagedType.Interface)] Tools pTools);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x7d)]
        public virtual extern void Insert([In] int Index, [In, MarshalAs(UnmanagedType.Interface)] Tool Tool);
        /// <summary>
        /// DispId -4 is the standard new-enumerator id. The custom marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator, which lets foreach walk the collection.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Unlike Item, this lookup takes a plain int instead of a VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40), DispId(0x8a)]
        public virtual extern Tool ItemById([In] int id);
    }

    /// <summary>
    /// The same creatable, no-class-interface coclass layout as ToolsClass, for a single tool.
    /// </summary>
    [ComImport, Guid("FED621D0-59B0-11D0-9C47-00A0C90F29FC"), TypeLibType((short) 2), ClassInterface((short) 0)]
    public class ToolClass : ITool, Tool
    {
        /// <summary>
        /// hdc is an OLE_HANDLE marshaled as a 32-bit int, and the drawing rectangle is given as x,
        /// y, width and height.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(0x2c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DrawPict([In, MarshalAs(UnmanagedType.I4), ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int x, [In] int y, [In] int w, [In] int h, [In] bool Enabled);
        [TypeLibFunc((short) 0x40), DispId(0x2d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern Tool Clone();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40), DispId(0x2e)]
        public virtual extern void CopyTo([In, Out, MarshalAs(UnmanagedType.Interface)] Tool pDest);
        /// <summary>
        /// The size for the given bandType comes back only through the two out parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2f), TypeLibFunc((short) 0x40)]
        public virtual extern void GetSize([In] short bandType, out int cx, out int cy);
        [DispId(0x30), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ExtDraw([In, MarshalAs(UnmanagedType.I4), ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int x, [In] int y, [In] int w, [In] int h, [In] short bandType, [In] bool fSel);
        /// <summary>
        /// color is an OLE_COLOR carried as an unsigned 32-bit value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x38)]
        public virtual extern void SetPicture([In] short Index, [In, MarshalAs(UnmanagedType.Interface)] StdPicture picture, [In, ComAliasName("stdole.OLE_COLOR")] uint color);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x39)]
        public virtual extern void SetPictureMask([In] short Index, [In, MarshalAs(UnmanagedType.Interface)] StdPicture mask);
        /// <summary>
        /// The bitmap handle comes back through the out parameter as a 32-bit int, not as a return
        /// value.
        /// </summary>
        [DispId(0x7f), TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetBitmap([In] short Index, [In] bool GetMask, [MarshalAs(UnmanagedType.I4), ComAliasName("stdole.OLE_HANDLE")] out int pHandle);
        [TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3b)]
        public virtual extern void SetBitmap([In] short Index, [In] bool isMask, [In, MarshalAs(UnmanagedType.I4), ComAliasName("stdole.OLE_HANDLE")] int hbitmap);
        [TypeLibFunc((short) 0x40), DispId(60), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetMaskColor([MarshalAs(UnmanagedType.U4), ComAliasName("stdole.OLE_COLOR")] out uint mcolor);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3a)]
        public virtual extern StdPicture GetPicture([In] int Index);
        [DispId(0x8b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetFocus();
        /// <summary>
        /// These properties are extern like the methods, so each get and set goes to the COM
        /// object.
        /// </summary>
        public virtual extern string Name { get; set; }
        public virtual extern bool Enabled { get; set; }
        public virtual extern bool Visible { get; set; }
    }

    [Guid("FED621D5-59B0-11D0-9C47-00A0C90F29FC")]
    public enum ToolStyles
    {
        /// <summary>
        /// Members are listed out of numeric order. Only the assigned integers cross to COM, so
        /// renumbering a member would change the code the library receives.
        /// </summary>
        DDSIcon = 2,
        DDSIconText = 3,
        DDSStandard = 0,
        DDSText = 1
    }

    [Guid("FED621D7-59B0-11D0-9C47-00A0C90F29FC")]
    public enum ToolTypes
    {
        /// <summary>
        /// Codes run contiguously from 0 to 4.
        /// </summary>
        DDTTButton = 0,
        DDTTButtonDropDown = 1,
        DDTTCombobox = 2,
        DDTTEdit = 3,
        DDTTStatic = 4
    }

    [Guid("19D89EF3-5919-11D0-9C46-00A0C90F29FC")]
    public enum TrackingStyles
    {
        DDTSBevel = 1,
        DDTSColor = 2,
        /// <summary>
        /// Because DDTSNone is 0, it is also what an uninitialized TrackingStyles value holds.
        /// </summary>
        DDTSNone = 0
    }
}
