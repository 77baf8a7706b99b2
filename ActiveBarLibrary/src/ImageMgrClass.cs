/*
 * Runtime-callable wrapper for a creatable COM image manager. All members are extern, so each call
 * is sent to the native object behind the class Guid. Images are known by int ids: CreateImage or
 * CreateImage2 give one back through an out parameter, and the other per-image calls take that id.
 * Members that share a DispId (MaskBitmap, MaskColor) are the put and get halves of one COM
 * property, split into set_ and get_ methods. The InitialSize and GrowBy calls take short width,
 * height and count values for the image and mask stores.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("1D6CDCA0-6916-11D2-A1C5-0060081C43D9")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ImageMgrClass : IImageMgr, ImageMgr
    {
        /// <summary>
        /// The new image id is returned only through the out parameter. CreateImage2 also fixes its
        /// width and height.
        /// </summary>
        [DispId(164)]
        public virtual extern void CreateImage([Out] out int nImageId);
        [DispId(165)]
        public virtual extern void CreateImage2([Out] out int nImageId, [In] int nCx, [In] int nCy);
        /// <summary>
        /// AddRefImage, RefCntImage and ReleaseImage work on one image id, and RefCntImage reports
        /// the current count through nRefCnt.
        /// </summary>
        [DispId(166)]
        public virtual extern void AddRefImage([In] int nImageId);
        [DispId(167)]
        public virtual extern void RefCntImage([In] int nImageId, [Out] out int nRefCnt);
        [DispId(168)]
        public virtual extern void ReleaseImage([In] int nImageId);
        [DispId(169)]
        public virtual extern void Size([In] int nImageId, [Out] out int nCx, [Out] out int nCy);
        /// <summary>
        /// set_MaskBitmap and get_MaskBitmap share DispId 171 because they are the put and get of
        /// one indexed property keyed by nImageId.
        /// </summary>
        [DispId(171)]
        public virtual extern void set_MaskBitmap([In] int nImageId, [In][ComAliasName("stdole.OLE_HANDLE")] int hbitmap);
        [DispId(171)]
        [return: ComAliasName("stdole.OLE_HANDLE")]
        public virtual extern int get_MaskBitmap([In] int nImageId);
        /// <summary>
        /// nRop is a raster-operation code given to the native blit, and isStyle picks one of the
        /// ImageStyles modes. ScaleBlt adds a target width and height.
        /// </summary>
        [DispId(172)]
        public virtual extern void BitBltEx([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int nImageId, [In] int nX, [In] int nY, [In] int nRop, ImageStyles isStyle);
        [DispId(173)]
        public virtual extern void ScaleBlt([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int nImageId, [In] int nX, [In] int nY, [In] int nWidth, [In] int nHeight, [In] int nRop, ImageStyles isStyle);
        [DispId(174)]
        public virtual extern void Compact();
        /// <summary>
        /// nCx and nCy give the image dimensions and nSize a count. The GrowBy variants take the
        /// same dimensions with a growth step.
        /// </summary>
        [DispId(175)]
        public virtual extern void ImageInitialSize([In] short nCx, [In] short nCy, [In] short nSize);
        [DispId(176)]
        public virtual extern void ImageGrowBy([In] short nCx, [In] short nCy, [In] short nGrowBy);
        [DispId(177)]
        public virtual extern void MaskInitialSize([In] short nCx, [In] short nCy, [In] short nSize);
        [DispId(178)]
        public virtual extern void MaskGrowBy([In] short nCx, [In] short nCy, [In] short nGrowBy);
        [DispId(180)]
        public virtual extern void set_MaskColor([In] int nImageId, [In][ComAliasName("stdole.OLE_COLOR")] uint MaskColor);
        [DispId(180)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint get_MaskColor([In] int nImageId);
    }
}
