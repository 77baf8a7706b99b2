/*
 * Nine alignment positions numbered row by row: top 0–2, center 3–5, bottom 6–8, so DDARightCenter
 * is 5.
 */
using System.Runtime.InteropServices;

namespace ActiveBarLibrary
{
    [Guid("A5A2D823-59D0-11D0-9C48-00A0C90F29FC")]
    public enum ToolAlignment
    {
        DDALeftTop,
        DDACenterTop,
        DDARightTop,
        DDALeftCenter,
        DDACenterCenter,
        DDARightCenter,
        DDALeftBottom,
        DDACenterBottom,
        DDARightBottom
    }
}
