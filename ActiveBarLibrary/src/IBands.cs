/*
 * Declares the COM collection of bands, which is reached by DispId and can be enumerated from
 * .NET. Item and Remove take the key as a VARIANT by reference, Add creates a band from a name,
 * and InsertBand places an existing Band at an int index.
 */
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
	[Guid("0F987293-56EE-11D0-9C43-00A0C90F29FC")]
	[ComImport]
	[TypeLibType(4176)]
	[DefaultMember("Item")]
	public interface IBands : IEnumerable
	{
		/// <summary>
		/// DispId 0 is DISPID_VALUE. Together with DefaultMember, it lets late-bound callers write
		/// bands(key); the key is boxed into a VARIANT.
		/// </summary>
		[DispId(0)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Band Item([In][MarshalAs(UnmanagedType.Struct)] ref object Index);

		/// <summary>
		/// The count comes back as a 16-bit short, so anything above 32767 can't be expressed.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short Count();

		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Band Add([In][MarshalAs(UnmanagedType.BStr)] string Name);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Remove([In][MarshalAs(UnmanagedType.Struct)] ref object Index);

		[DispId(68)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void RemoveAll();

		[DispId(70)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void InsertBand([In] int Index, [In][MarshalAs(UnmanagedType.Interface)] Band pBand);

		/// <summary>
		/// DispId -4 is DISPID_NEWENUM. The custom marshaler wraps the native IEnumVARIANT as an
		/// IEnumerator, so foreach works on the collection.
		/// </summary>
		[DispId(-4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		IEnumerator GetEnumerator();
	}
}
