/*
 * Menu font choice, with DDMSSystem = 0 and DDMSCustom = 1.
 */
namespace ActiveBarLibrary
{
    public enum MenuFontStyles
    {
        DDMSSystem,
        DDMSCustom
    }
}
