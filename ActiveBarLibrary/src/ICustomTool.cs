/*
 * Declares the calls a custom tool receives. The host is handed over through SetHost, then the
 * tool is queried for flags and size and driven with drawing and mouse calls. InterfaceType(2)
 * makes the interface dispatch-only, so each call goes through IDispatch by DispId. PreserveSig on
 * every method means a failing HRESULT is not turned into an exception.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
	[Guid("A4672F71-1E31-11D1-A96E-0060081C43D9")]
	[ComImport]
	[InterfaceType(2)]
	[TypeLibType(4096)]
	public interface ICustomTool
	{
		[DispId(144)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void SetHost([In][MarshalAs(UnmanagedType.IDispatch)] object host);

		/// <summary>
		/// pFlags is in/out, as are the two GetSize values, so the caller's starting value goes in
		/// and the tool may overwrite it.
		/// </summary>
		[DispId(157)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void GetFlags([In][Out] ref int pFlags);

		[DispId(145)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnDraw([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int x, [In] int y, [In] int width, [In] int height);

		[DispId(47)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void GetSize([In][Out] ref int width, [In][Out] ref int height);

		[DispId(146)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnMouseEnter();

		[DispId(147)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnMouseExit();

		/// <summary>
		/// Button arrives as a 16-bit short with the coordinates, while the double-click call
		/// carries only the button.
		/// </summary>
		[DispId(148)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnMouseDown([In] short Button, [In] int x, [In] int y);

		[DispId(149)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnMouseUp([In] short Button, [In] int x, [In] int y);

		[DispId(150)]
		[MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
		void OnMouseDblClk([In] short Button);
	}
}
