/*
 * COM interop contract for a collection of Page objects held by a native component. DispId 0 is
 * the default member, so Item doubles as the indexer, and DispId -4 is the standard new-enum slot
 * that lets foreach walk the collection. Pages are added by name and are looked up or removed
 * through a variant Index.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;
using System.Reflection;

namespace ActiveBarLibrary
{
    [ComImport]
    [Guid("3F5A4A60-7E4B-11D0-9C99-00A0C90F29FC")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [DefaultMember("Item")]
    public interface IPages : IEnumerable
    {
        /// <summary>
        /// Index is passed by reference as a VARIANT, so either a number or a name can be sent in
        /// one object.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Page Item([In][MarshalAs(UnmanagedType.Struct)] ref object Index);
        [DispId(1)]
        short Count();
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Page Add([In][MarshalAs(UnmanagedType.BStr)] string Name);
        [DispId(3)]
        void Remove([In][MarshalAs(UnmanagedType.Struct)] ref object Index);
        /// <summary>
        /// The marshaler wraps the COM enumerator that is returned in a .NET IEnumerator, which
        /// lets callers use foreach.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }
}
