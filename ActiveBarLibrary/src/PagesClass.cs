/*
 * Runtime-callable wrapper for the creatable COM pages collection named by the class Guid. Every
 * member is extern, so calls go straight to the native object through the IPages and Pages
 * interfaces, and ClassInterface None means no class interface is generated. The DefaultMember
 * attribute makes Item the indexer. The same variant Index rules as IPages apply to Item and
 * Remove.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;
using System.Reflection;

namespace ActiveBarLibrary
{
    [ComImport]
    [Guid("C4F3B100-7E4B-11D0-9C99-00A0C90F29FC")]
    [ClassInterface(ClassInterfaceType.None)]
    [DefaultMember("Item")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class PagesClass : IPages, Pages, IEnumerable
    {
        /// <summary>
        /// DispId 0 marks Item as the COM default value member, which backs indexer-style access.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Page Item([In][MarshalAs(UnmanagedType.Struct)] ref object Index);
        [DispId(1)]
        public virtual extern short Count();
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern Page Add([In][MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(3)]
        public virtual extern void Remove([In][MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// DispId -4 is the standard new-enum slot, and the marshaler turns the returned COM
        /// enumerator into an IEnumerator for foreach.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
