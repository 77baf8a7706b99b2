/*
 * COM interop contract for the tool collection that a band or page owns. Item (DispId 0) is the
 * default indexer and takes a VARIANT index. Add needs a numeric ToolID as well as a name, and
 * ItemById looks a tool up by that id. Hidden members let the component insert existing tools
 * (optionally cloned), create loose tools, delete them, copy the whole set into another collection
 * and stream it. GetEnumerator at DispId -4 is what backs foreach.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Collections;
using System.Reflection;


namespace ActiveBarLibrary
{
    [ComImport]
    [Guid("FED621D4-59B0-11D0-9C47-00A0C90F29FC")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    [DefaultMember("Item")]
    public interface ITools : IEnumerable
    {
        /// <summary>
        /// Index arrives as a by-ref VARIANT, so a position or a name can be sent in the same slot.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Tool Item([In][MarshalAs(UnmanagedType.Struct)] ref object Index);
        [DispId(1)]
        short Count();
        /// <summary>
        /// ToolID is an int separate from Name, and it is the same kind of value that ItemById
        /// takes later.
        /// </summary>
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Tool Add([In] int ToolID, [In][MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(3)]
        void Remove([In][MarshalAs(UnmanagedType.Struct)] ref object Index);
        [DispId(68)]
        void RemoveAll();
        [DispId(69)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void InsertTool([In] int Index, [In][MarshalAs(UnmanagedType.Interface)] Tool pTool, [In] bool fClone);
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(42)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Tool CreateTool();
        /// <summary>
        /// One call does both directions: save true writes the tools to the IUnknown stream, and
        /// false reads them back from it.
        /// </summary>
        [DispId(66)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void Exchange([In][MarshalAs(UnmanagedType.IUnknown)] object pStream, [In] bool save);
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(72)]
        void DeleteTool([In][MarshalAs(UnmanagedType.Interface)] Tool pTool);
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(46)]
        void CopyTo([In][MarshalAs(UnmanagedType.Interface)] Tools pTools);
        [DispId(125)]
        void Insert([In] int Index, [In][MarshalAs(UnmanagedType.Interface)] Tool Tool);
        /// <summary>
        /// The custom marshaler wraps the returned COM enumerator in a .NET IEnumerator.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        [DispId(138)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Tool ItemById([In] int id);
    }
}
