/*
 * Declares the same nine calls as ICustomTool in the same order, but without DispIds or
 * InterfaceType. The default dual binding therefore applies, and managed calls go through the
 * vtable by position, so reordering members would shift every slot.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
	[Guid("D56E5130-44D4-11D1-A9F8-0060081C43D9")]
	[ComImport]
	[TypeLibType(4096)]
	public interface ICustomTool2
	{
		/// <summary>
		/// There is no PreserveSig here, so a failing HRESULT surfaces as a COMException instead of
		/// being dropped as it is in ICustomTool.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		void SetHost([In][MarshalAs(UnmanagedType.IDispatch)] object host);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetFlags([In][Out] ref int pFlags);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void OnDraw([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int x, [In] int y, [In] int width, [In] int height);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetSize([In][Out] ref int width, [In][Out] ref int height);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void OnMouseEnter();

		[MethodImpl(MethodImplOptions.InternalCall)]
		void OnMouseExit();

		[MethodImpl(MethodImplOptions.InternalCall)]
		void OnMouseDown([In] short Button, [In] int x, [In] int y);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void OnMouseUp([In] short Button, [In] int x, [In] int y);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void OnMouseDblClk([In] short Button);
	}
}
