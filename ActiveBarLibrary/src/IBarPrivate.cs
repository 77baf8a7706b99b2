/*
 * Declares a private COM interface of the bar with no DispIds. InterfaceType(1) is
 * InterfaceIsIUnknown, so each call binds by its vtable slot and the member order must not change.
 * It creates bands and tool collections and exchanges images with a stream, passing vbSave and
 * nVersion straight through.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
	[Guid("9DD5B370-6588-11D0-9C63-00A0C90F29FC")]
	[ComImport]
	[InterfaceType(1)]
	[TypeLibType(16)]
	public interface IBarPrivate
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		void DesignerShutDown();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Band CreateBand();

		/// <summary>
		/// The collection comes back through an out parameter, while CreateBand returns its result
		/// directly.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		void CreateToolsCollection([MarshalAs(UnmanagedType.Interface)] out Tools pTools);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void ShutDownAdvise([In][ComAliasName("stdole.OLE_HANDLE")] int handle);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void ExchangeImages([In][MarshalAs(UnmanagedType.IDispatch)] object pStream, [In] bool vbSave, [In] int nVersion);
	}
}
