/*
 * Assigns fixed integer codes to assistant features, starting at 2, so 0, the enum's default,
 * names no member.
 */
namespace HouseBaseData.Enum
{

    public enum ExcludedAssistantsFromFreeVersion
    {
        Group = 2,
        Timeswitch = 3,
        Sunswitch = 4,
        Alarmclock = 5,
        Calendar = 6,
        Scene = 7,
        AttendSim = 8,
        Consumption = 9,
        Recording = 10,
        Persons = 11,
        Alarmzone = 12,
        Address = 13,
        Statistics = 14,
        Message = 15,
        Messaging = 16,
        /// <summary>
        /// Code 17 has no member, so Enum.IsDefined returns false for it.
        /// </summary>
        Support = 18,
        Cookies = 19,
        BrowserVersion = 20,
    }

}
