/*
 * Gives each section name a fixed integer code from 0 to 20, with eight numbered user slots at 13
 * to 20, so a code keeps its meaning if members are reordered.
 */
namespace DorraNex.Residential.R3Imports.Enums
{
    public enum SectionFoldersEnum : int
    {
        Foundation = 0,
        Exterior = 1,
        Roof = 2,
        Plumbing = 3,
        Electrical = 4,
        Heat = 5,
        HeatAC = 6,
        Chimney = 7,
        Living = 8,
        Bedrooms = 9,
        Bathrooms = 10,
        Common = 11,
        Pool = 12,
        User1 = 13,
        User2 = 14,
        User3 = 15,
        User4 = 16,
        User5 = 17,
        User6 = 18,
        User7 = 19,
        User8= 20
    }
}
