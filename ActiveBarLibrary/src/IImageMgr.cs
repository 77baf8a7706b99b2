/*
 * Declares a COM image manager that hands out integer image ids and reference-counts them. An id
 * is created, counted up with AddRefImage, read with RefCntImage and released with ReleaseImage.
 * The same id then selects the image for size queries, mask settings and blits onto an OLE_HANDLE
 * device context.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
	[Guid("89541527-2D31-11D2-A166-0060081C43D9")]
	[ComImport]
	[TypeLibType(4160)]
	public interface IImageMgr
	{
		[DispId(164)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void CreateImage(out int nImageId);

		/// <summary>
		/// Works like CreateImage but takes the width and height up front.
		/// </summary>
		[DispId(165)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void CreateImage2(out int nImageId, [In] int nCx, [In] int nCy);

		[DispId(166)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void AddRefImage([In] int nImageId);

		[DispId(167)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void RefCntImage([In] int nImageId, out int nRefCnt);

		[DispId(168)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ReleaseImage([In] int nImageId);

		[DispId(169)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Size([In] int nImageId, out int nCx, out int nCy);

		/// <summary>
		/// C# can't declare a named property with a parameter, so the indexed MaskBitmap property
		/// is split into SpecialName set_ and get_ methods. Both share DispId 171 and are keyed by
		/// nImageId.
		/// </summary>
		[DispId(171)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		void set_MaskBitmap([In] int nImageId, [In][ComAliasName("stdole.OLE_HANDLE")] int hbitmap);
		
		[DispId(171)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[return: ComAliasName("stdole.OLE_HANDLE")]
		int get_MaskBitmap([In] int nImageId);

		/// <summary>
		/// BitBltEx takes no size, while ScaleBlt adds nWidth and nHeight. nRop and isStyle are
		/// passed straight to the native side.
		/// </summary>
		[DispId(172)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void BitBltEx([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int nImageId, [In] int nX, [In] int nY, [In] int nRop, ImageStyles isStyle);

		[DispId(173)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ScaleBlt([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int nImageId, [In] int nX, [In] int nY, [In] int nWidth, [In] int nHeight, [In] int nRop, ImageStyles isStyle);

		[DispId(174)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Compact();

		/// <summary>
		/// This call and the three sizing calls below take short cx, cy and count values, so each
		/// value is limited to 16 bits.
		/// </summary>
		[DispId(175)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ImageInitialSize([In] short nCx, [In] short nCy, [In] short nSize);

		[DispId(176)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ImageGrowBy([In] short nCx, [In] short nCy, [In] short nGrowBy);

		[DispId(177)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void MaskInitialSize([In] short nCx, [In] short nCy, [In] short nSize);

		[DispId(178)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void MaskGrowBy([In] short nCx, [In] short nCy, [In] short nGrowBy);

		/// <summary>
		/// Follows the same pattern as MaskBitmap under DispId 180. The color is an unsigned
		/// OLE_COLOR, so values above the int range still fit.
		/// </summary>
		[DispId(180)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		void set_MaskColor([In] int nImageId, [In][ComAliasName("stdole.OLE_COLOR")] uint MaskColor);
		
		[DispId(180)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[return: ComAliasName("stdole.OLE_COLOR")]
		uint get_MaskColor([In] int nImageId);
	}
}
