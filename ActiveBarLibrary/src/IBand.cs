/*
 * Declares the COM interface of a toolbar band. Each call is bound by its DispId and forwarded to
 * the native object, so the managed side holds no state of its own. Members marked TypeLibFunc(64)
 * carry the hidden flag, so type-library browsers don't list them. The DSG-prefixed calls take a
 * device-context handle or coordinates and pass sizes, indexes or hit codes back through out
 * parameters.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
	[Guid("2ACF56E2-56F1-11D0-9C43-00A0C90F29FC")]
	[ComImport]
	[TypeLibType(4176)]
	public interface IBand
	{
		/// <summary>
		/// Returns a new Band from the native side, while CopyTo below takes an existing Band as
		/// its target instead of creating one.
		/// </summary>
		[DispId(51)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Band Clone();

		[DispId(52)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void CopyTo([In][MarshalAs(UnmanagedType.Interface)] Band pBand);

		[DispId(53)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void DSGGetSize([In] int dx, [In] int dy, [In] int bandType, out int w, out int h);

		[DispId(54)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void DSGDraw([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int x, [In] int y, [In] int w, [In] int h);

		[DispId(65)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void DSGCalcDropIndex([In] int x, [In] int y, out int dropIndex, out int direction);

		[DispId(63)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void DSGInsertTool([In] int Index, [In][MarshalAs(UnmanagedType.Interface)] Tool pTool);

		[DispId(61)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void DSGCalcHit([In] int x, [In] int y, out int Index);

		[DispId(64)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void DSGDrawSelection([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int x, [In] int y, [In] int width, [In] int Index);

		/// <summary>
		/// The stream crosses as a plain IUnknown pointer, and one call covers both directions,
		/// chosen by save.
		/// </summary>
		[DispId(66)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void Exchange([In][MarshalAs(UnmanagedType.IUnknown)] object pStream, [In] bool save);

		[DispId(74)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void TrackPopup([In] int x, [In] int y);

		[DispId(97)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void DSGSetDropLoc([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int x, [In] int y, [In] int w, [In] int h, [In] int dropIndex, [In] int direction);

		/// <summary>
		/// -550 is the standard DISPID_REFRESH, so generic OLE containers can call it without
		/// knowing this interface.
		/// </summary>
		[DispId(-550)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Refresh();

		[DispId(113)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(64)]
		void DSGCalcHitEx([In] int x, [In] int y, out int pHit);

		/// <summary>
		/// Unlike TrackPopup, this call takes four extra edge values and returns a bool.
		/// </summary>
		[DispId(156)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		bool TrackPopupEx([In] int x, [In] int y, [In] int Left, [In] int Top, [In] int right, [In] int bottom);

		/// <summary>
		/// Properties the code reads and sets on a band.
		/// </summary>
		Tools Tools { get; }
		bool DisplayHandles { get; set; }
		DockingArea DockingArea { get; set; }
		bool Wrappable { get; set; }
		BandFlags Flags { get; set; }
	}
}
