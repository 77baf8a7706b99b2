/*
 * COM interop contract for one tool (a toolbar item). Beside the Name, Enabled and Visible
 * properties, it has calls that draw the tool into a device context and give its size for a band
 * type. It also reads and writes its pictures, masks and mask colour, copies or clones the tool,
 * and gives it focus. Most members are hidden in the type library, so they are meant for the
 * component itself rather than for script users. Handles and colours are passed as plain integers,
 * with ComAliasName keeping their OLE meaning.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
    [ComImport]
    [Guid("FED621D1-59B0-11D0-9C47-00A0C90F29FC")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
    public interface ITool
    {
        /// <summary>
        /// The hdc is an OLE_HANDLE carried as an int, and x, y, w, h give the target rectangle.
        /// Enabled picks how the picture is drawn.
        /// </summary>
        [DispId(44)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void DrawPict([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int x, [In] int y, [In] int w, [In] int h, [In] bool Enabled);
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(45)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Tool Clone();
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(46)]
        void CopyTo([Out][In][MarshalAs(UnmanagedType.Interface)] Tool pDest);
        /// <summary>
        /// The width and height come back through out parameters rather than a return value, and
        /// depend on the bandType that is passed in.
        /// </summary>
        [DispId(47)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void GetSize([In] short bandType, out int cx, out int cy);
        [DispId(48)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void ExtDraw([In][ComAliasName("stdole.OLE_HANDLE")] int hdc, [In] int x, [In] int y, [In] int w, [In] int h, [In] short bandType, [In] bool fSel);
        /// <summary>
        /// Index picks which of the tool's picture slots to set, and color is an OLE_COLOR given
        /// along with the picture.
        /// </summary>
        [DispId(56)]
        void SetPicture([In] short Index, [In][MarshalAs(UnmanagedType.Interface)] stdole.StdPicture picture, [In][ComAliasName("stdole.OLE_COLOR")] uint color);
        [DispId(57)]
        void SetPictureMask([In] short Index, [In][MarshalAs(UnmanagedType.Interface)] stdole.StdPicture mask);
        /// <summary>
        /// GetMask chooses between the picture bitmap and its mask for slot Index, and the handle
        /// comes back as an out int.
        /// </summary>
        [DispId(127)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void GetBitmap([In] short Index, [In] bool GetMask, [ComAliasName("stdole.OLE_HANDLE")] out int pHandle);
        [DispId(59)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void SetBitmap([In] short Index, [In] bool isMask, [In][ComAliasName("stdole.OLE_HANDLE")] int hbitmap);
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(60)]
        void GetMaskColor([ComAliasName("stdole.OLE_COLOR")] out uint mcolor);
        [DispId(58)]
        [return: MarshalAs(UnmanagedType.Interface)]
        stdole.StdPicture GetPicture([In] int Index);
        [DispId(139)]
        void SetFocus();

        /// <summary>
        /// Properties the code reads and sets on a tool.
        /// </summary>
        string Name { get; set; }
        bool Enabled { get; set; }
        bool Visible { get; set; }
    }
}
