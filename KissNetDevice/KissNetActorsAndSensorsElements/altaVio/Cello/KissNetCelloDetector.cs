/*
 * Keeps a Cello detector's input mode in step between the device and a text file. Incoming
 * detector config events store a valid mode in both the value file and its "Last" copy.
 * CheckForSpecificChanges sends a config command when the file differs from "Last" or a full send
 * is forced.
 */
using System;
using KissNetData.Command;

namespace KissNetDevice.KissNetActorsAndSensorsElements.altaVio.Cello
{
    internal class KissNetCelloDetector : KissNetDetector
    {
        public KissNetCelloDetector(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesCello();
            lowPriorityFiles = new LowPriorityFilesCello();
        }

        public override KissNetData.KissNetTelegrams ProcessSpecificTelegram(KissNetData.KissNetTelegram telegram)
        {
            KissNetData.KissNetTelegrams Telegrams = new KissNetData.KissNetTelegrams();

            if (telegram is KissNetData.Event.KissNetEventDetectorConfig)
            {
                var ConfigEvent = (KissNetData.Event.KissNetEventDetectorConfig)telegram;
                LogAction($"Detector config received [{ConfigEvent.AddressFrom}.{ConfigEvent.Channel}] -> Config={ConfigEvent.Config}, Value={ConfigEvent.Value} (channel {ConfigEvent.Channel})");
                // A value is stored only if it parses as an integer and names an InputMode member,
                // 0 through 5. Anything else, such as "9" or "x", leaves both files untouched.
                if (ConfigEvent.Config == LowPriorityFilesCello.InputMode)
                {
                    int InputModeValue = 0;
                    if (int.TryParse(ConfigEvent.Value, out InputModeValue) && Enum.IsDefined(typeof(InputMode), InputModeValue))
                    {
                        WriteText(LowPriorityFilesCello.InputMode, InputModeValue.ToString());
                        // Writing "Last" as well marks the mode as already known to the device, so
                        // CheckConfig does not send it back.
                        WriteText("Last" + LowPriorityFilesCello.InputMode, ReadText(LowPriorityFilesCello.InputMode));
                    }
                }
            }

            return Telegrams;
        }

        public override void CheckForSpecificChanges(KissNetData.KissNetTelegrams telegrams, bool forceAll)
        {
            if (forceAll || HasFileChanged(LowPriorityFilesCello.InputMode, ".txt"))
            {
                CheckConfig(telegrams, forceAll);
            }
        }

        private void CheckConfig(KissNetData.KissNetTelegrams telegrams, bool forceSend = false)
        {
            int InputModeValue = ReadIntegerText(LowPriorityFilesCello.InputMode, 0);
            // The -1 default makes a missing "Last" file differ from any stored mode, so the first
            // check sends it.
            int LastInputModeValue = ReadIntegerText("Last" + LowPriorityFilesCello.InputMode, -1);

            if (forceSend || InputModeValue != LastInputModeValue)
            {
                // A value outside the enum, for example 7, is never sent. Both files are reset to
                // 0, so later checks compare 0 with 0 and stay quiet until the file is edited
                // again.
                if (Enum.IsDefined(typeof(InputMode), InputModeValue))
                {
                    InputMode myInputMode = (InputMode)InputModeValue;
                    telegrams.Add(new KissNetData.Command.KissNetCommandDetectorConfig(GlobalParameters.CloudAddress, Address,
                        Channel, "InputMode", InputModeValue.ToString()));
                    LogAction($"Send detector config to sensor: InputMode = {InputModeValue.ToString()}({myInputMode.ToString()})");
                    WriteText("Last" + LowPriorityFilesCello.InputMode, ReadText(LowPriorityFilesCello.InputMode));
                }
                else
                {
                    LogAction($"[ERROR] Send detector config to sensor: InputMode = {InputModeValue.ToString()}   this value is not in Enum InputMode");
                    WriteText(LowPriorityFilesCello.InputMode, 0.ToString());
                    WriteText("Last" + LowPriorityFilesCello.InputMode, 0.ToString());
                }
            }
        }

        public new class HighPriorityFilesCello : HighPriorityFiles
        {
            public HighPriorityFilesCello()
            {
            }
        }

        public new class LowPriorityFilesCello : LowPriorityFiles
        {
            public LowPriorityFilesCello()
            {
            }
            public static string InputMode = "InputMode";
        }

        /// <summary>
        /// Members after DipSwitch = 0 take implicit values 1 to 5, so MotionDetector is 5. The
        /// number is what goes into the command; the member name appears only in the log.
        /// </summary>
        public enum InputMode
        {
            DipSwitch = 0,
            NoLocalFunction,
            ButtonOrSwitch,
            Heating_0___Cooling_1,
            Heating_1___Cooling_0,
            MotionDetector
        }
    }
}
