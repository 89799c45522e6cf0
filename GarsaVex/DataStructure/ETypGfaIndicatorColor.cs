/*
 * Indicator colours 1–7, Off at 8, and reduced-intensity variants at 9–15.
 */
namespace GarsaVex.DataStructure
{
    public enum ETypGfaIndicatorColor : byte
    {
        None = 0,
        Red = 1,
        Green = 2,
        Blue = 3,
        YellowOrange = 4,
        Purple = 5,
        Cyan = 6,
        White = 7,
        Off = 8,
        // Reduced color intensity
        RedReduced = 9,
        GreenReduced = 10,
        BlueReduced = 11,
        YellowOrangeReduced = 12,
        PurpleReduced = 13,
        CyanReduced = 14,
        WhiteReduced = 15
    }
}
