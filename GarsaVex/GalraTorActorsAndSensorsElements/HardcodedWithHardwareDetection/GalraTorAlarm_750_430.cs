/*
 * Alarm input variant that adds configuration sync to the base alarm. On each
 * CheckForSpecificChanges call it makes sure an Alert entry exists. When that entry's alarm mode
 * has changed, it appends an OblerioConfig telegram that sets input inversion at Address. It also
 * adds Alarm1Mode to the low-priority fields and ignores device-specific telegrams.
 */
using System.Collections.Generic;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using HouseBaseData.Sensors;

namespace GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection
{
    internal class GalraTorAlarm_750_430 : GalraTorAlarm
    {
        public static string ELEMENT_TYPE = "Alarm_750_430";
        public class HighPriorityFiles_750_430 : HighPriorityFiles
        {

        }

        public class LowPriorityFiles_750_430 : LowPriorityFiles
        {
            /// <summary>
            /// Checked only when the low-priority interval allows.
            /// </summary>
            public static string Alarm1Mode = "Alarm1Mode";
        }

        public GalraTorAlarm_750_430(string houseBasePath)
            : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles_750_430();
            lowPriorityFiles = new LowPriorityFiles_750_430();

        }
        public override void ProcessSpecificTelegram(OblerioData oblerioData)
        {
            return;
        }

        public override void CheckForSpecificChanges(List<OblerioData> dataList)
        {
            // Creating the entry first lets the indexer below find it on the very first call.
            if (!AlarmEntries.ContainsKey(HBAlarm.AlarmType.Alert))
                CreateAlarmEntry(HBAlarm.AlarmType.Alert);

            if (AlarmEntries[HBAlarm.AlarmType.Alert].HasAlarmModeChanged())
            {
                var alarmMode = AlarmEntries[HBAlarm.AlarmType.Alert].AlarmMode;
                // NC (normally closed) is sent as byte 1 and every other mode as 0.
                dataList.Add(new OblerioConfig(Address, true, EConfigFunction.DiInvertiert, (byte) (alarmMode == HBAlarm.EAlarmMode.NC ? 1 : 0), 0, 0, 0));

                LogAction($"Send config to Alarm_750_430 Input: {AddressSet} Alarm Input Mode = {alarmMode}");
            }
        }
    }
}
