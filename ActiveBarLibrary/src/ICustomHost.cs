/*
 * Declares a host object that exposes a window handle, a 16-bit State value and Refresh and Close
 * calls, each bound by DispId.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
	[Guid("A4672F70-1E31-11D1-A96E-0060081C43D9")]
	[ComImport]
	[TypeLibType(4176)]
	public interface ICustomHost
	{
		/// <summary>
		/// DispId -515 is the standard DISPID_HWND. The handle is carried as a 32-bit OLE_HANDLE
		/// int and can be both read and written.
		/// </summary>
		[DispId(-515)]
		[ComAliasName("stdole.OLE_HANDLE")]
		int hWin
		{
			[DispId(-515)]
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: ComAliasName("stdole.OLE_HANDLE")]
			get;
			[DispId(-515)]
			[MethodImpl(MethodImplOptions.InternalCall)]
			[param: In]
			[param: ComAliasName("stdole.OLE_HANDLE")]
			set;
		}

		[DispId(154)]
		short State
		{
			[DispId(154)]
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[DispId(154)]
			[MethodImpl(MethodImplOptions.InternalCall)]
			[param: In]
			set;
		}

		[DispId(-550)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Refresh();

		[DispId(143)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Close();
	}
}
