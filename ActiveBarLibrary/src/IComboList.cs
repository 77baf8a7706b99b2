/*
 * Declares the COM list of strings behind a combo tool, called by DispId. Items are added or
 * inserted as BSTR names and read or removed by a VARIANT key. The list is counted as a short and
 * emptied in one Clear call.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
	[Guid("1CEC1F21-87AF-11D0-9CAD-00A0C90F29FC")]
	[ComImport]
	[TypeLibType(4160)]
	public interface IComboList
	{
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void AddItem([In][MarshalAs(UnmanagedType.BStr)] string Name);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Remove([In][MarshalAs(UnmanagedType.Struct)] ref object Index);

		[DispId(0)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string Item([In][MarshalAs(UnmanagedType.Struct)] ref object Index);

		[DispId(101)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Clear();

		[DispId(117)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short Count();

		/// <summary>
		/// Takes a plain int position, whereas Item and Remove take a VARIANT key.
		/// </summary>
		[DispId(121)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void InsertItem([In] int Index, [In][MarshalAs(UnmanagedType.BStr)] string Name);
	}
}
