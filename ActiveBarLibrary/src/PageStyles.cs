/*
 * Page tab placement: none (0), top (1) or bottom (2).
 */
namespace ActiveBarLibrary
{
    public enum PageStyles
    {
        DDPSNone,
        DDPSTopTabs,
        DDPSBottomTabs
    }
}
