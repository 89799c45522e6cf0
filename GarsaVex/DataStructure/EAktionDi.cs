/*
 * Byte codes for input actions: press and click kinds take 0–5, the actual-value and wind-alarm
 * codes sit above them, and 0xff means unknown.
 */
namespace GarsaVex.DataStructure
{
    public enum EAktionDi : byte
    {
        Release = 0x00,
        Press = 0x01,
        SingleClick = 0x02,
        DoubleClick = 0x03,
        LongClick = 0x04,
        XlongClick = 0x05,
        SetIstWert = 0x64,
        SetWindAlarm = 0x96,
        ReleaseWindAlarm = 0x97,
        Unbekannt = 0xff
    }
}
