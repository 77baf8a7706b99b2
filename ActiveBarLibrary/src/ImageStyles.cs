/*
 * Drawing modes for BitBltEx and ScaleBlt, numbered 0 to 3 in the order declared.
 */
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
    [Guid("0EB7D020-6917-11D2-A1C5-0060081C43D9")]
    public enum ImageStyles
    {
        DDISNormal,
        DDISGray,
        DDISMask,
        DDISDisabled
    }
}
