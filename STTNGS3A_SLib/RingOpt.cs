/*
 * Ring behaviour codes, numbered 0 to 8 without gaps, with UnknownOpt last.
 */
namespace STTNGS3A_SLib
{
    public enum RingOpt
    {
        RingAndVibrate = 0,
        RingOnly = 1,
        BeepOnly = 2,
        VibrateOnly = 3,
        Silent = 4,
        RingOnce = 5,
        Ascending = 6,
        CallerGroups = 7,
        UnknownOpt = 8
    }
}
