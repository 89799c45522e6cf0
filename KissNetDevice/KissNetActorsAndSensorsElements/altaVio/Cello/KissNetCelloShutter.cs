/*
 * Keeps two shutter settings of a Cello actor, group-all and local control, in step between text
 * files and the actor. Incoming system config events are turned into "1" or "0" and stored twice:
 * as the current value and as its "Last" copy, so the next check finds nothing new to send back.
 * When the files change or a full resend is forced, each setting whose current value differs from
 * its "Last" copy is sent to the actor as a system config command, and the "Last" copy is updated.
 */
using System;

using KissNetData;
using KissNetData.Command;
using KissNetData.Event;


namespace KissNetDevice.KissNetActorsAndSensorsElements.altaVio.Cello
{
    class KissNetCelloShutter : KissNetShutter
    {
        public KissNetCelloShutter(string houseBasePath) : base(houseBasePath)
        {
            // Swaps in the Cello file sets; the low-priority set adds the two shutter file names
            // declared below.
            highPriorityFiles = new HighPriorityFilesCello();

            lowPriorityFiles = new LowPriorityFilesCello();
        }

        public class HighPriorityFilesCello : KissNetShutter.HighPriorityFiles
        {
            public HighPriorityFilesCello() : base() { }
        }

        public class LowPriorityFilesCello : KissNetShutter.LowPriorityFiles
        {
            public LowPriorityFilesCello() : base() { }

            /// <summary>
            /// Prefixing these names with "Last" gives the file that holds the value last
            /// synchronized with the actor.
            /// </summary>
            public static string ShutterGroupAll = "ShutterGroupAll";
            public static string ShutterLocal = "ShutterLocal";
        }
        /// <summary>
        /// Always returns an empty collection, because its only effect is writing files. Only
        /// channels 1 and 2 are handled, and channel 2 names carry a "2" suffix. For example,
        /// "ShutterLocal2" updates the same ShutterLocal file as channel 1's "ShutterLocal".
        /// </summary>
        public override KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            KissNetTelegrams newTelegrams = new KissNetTelegrams();

            if (telegram is KissNetEventSystemConfig)
            {
                KissNetEventSystemConfig systemConfig = (KissNetEventSystemConfig)telegram;

                if (systemConfig.Channel == 1)
                {
                    if (systemConfig.Config == "ShutterGroupAll")
                    {
                        // After trimming, "true" in any letter case or "1" counts as on. Anything
                        // else, such as "yes" or "2", counts as off.
                        bool value = systemConfig.Value.Trim().ToLower() == "true" || systemConfig.Value.Trim() == "1";

                        WriteText(LowPriorityFilesCello.ShutterGroupAll, value ? "1" : "0");
                        // Writing the Last copy as well marks this value as already known to the
                        // actor, so CheckGroupAllAndLocal does not resend it.
                        WriteText("Last" + LowPriorityFilesCello.ShutterGroupAll, value ? "1" : "0");
                    }
                    else if (systemConfig.Config == "ShutterLocal")
                    {
                        bool value = systemConfig.Value.Trim().ToLower() == "true" || systemConfig.Value.Trim() == "1";

                        WriteText(LowPriorityFilesCello.ShutterLocal, value ? "1" : "0");
                        WriteText("Last" + LowPriorityFilesCello.ShutterLocal, value ? "1" : "0");
                    }
                }
                if (systemConfig.Channel == 2)
                {
                    if (systemConfig.Config == "ShutterGroupAll2")
                    {
                        bool value = systemConfig.Value.Trim().ToLower() == "true" || systemConfig.Value.Trim() == "1";

                        WriteText(LowPriorityFilesCello.ShutterGroupAll, value ? "1" : "0");
                        WriteText("Last" + LowPriorityFilesCello.ShutterGroupAll, value ? "1" : "0");

                        return newTelegrams;
                    }
                    else if (systemConfig.Config == "ShutterLocal2")
                    {
                        bool value = systemConfig.Value.Trim().ToLower() == "true" || systemConfig.Value.Trim() == "1";

                        WriteText(LowPriorityFilesCello.ShutterLocal, value ? "1" : "0");
                        WriteText("Last" + LowPriorityFilesCello.ShutterLocal, value ? "1" : "0");
                    }
                }
            }
            return newTelegrams;
        }

        public override void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
            // Compares the settings only on a forced run or when either shutter text file has
            // changed.
            if (forceAll || 
                HasFileChanged(LowPriorityFilesCello.ShutterGroupAll, ".txt") || 
                HasFileChanged(LowPriorityFilesCello.ShutterLocal, ".txt"))
            {
                CheckGroupAllAndLocal(telegrams, forceAll);
            }
        }

        private void CheckGroupAllAndLocal(KissNetTelegrams telegrams, bool forceSend = false)
        {
            string addressActor = Address;
            int channel = Channel;

            // The current value and its Last copy are read with different second arguments: true
            // here and false for the Last copy.
            bool shutterGroupAll = ReadBooleanText(LowPriorityFilesCello.ShutterGroupAll, true);
            bool shutterGroupAllLast = ReadBooleanText("Last" + LowPriorityFilesCello.ShutterGroupAll, false);

            if (forceSend || shutterGroupAll != shutterGroupAllLast)
            {
                string configString = "ShutterGroupAll";

                // Channel 1 and below use the bare name, while channel 3, for example, sends
                // "ShutterGroupAll3". This matches the suffix scheme that ProcessSpecificTelegram
                // parses.
                if (channel > 1)
                {
                    configString += channel.ToString();
                }

                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, addressActor, configString, shutterGroupAll ? "1" : "0"));

                LogAction("Send shutter config to actor: " + configString + " = " + shutterGroupAll.ToString());

                // Recording the sent value makes later calls skip this setting until its file
                // changes again.
                WriteText("Last" + LowPriorityFilesCello.ShutterGroupAll, shutterGroupAll.ToString());
            }

            bool shutterLocal = ReadBooleanText(LowPriorityFilesCello.ShutterLocal, true);
            bool shutterLocalLast = ReadBooleanText("Last" + LowPriorityFilesCello.ShutterLocal, false);

            // Follows the same compare, send and record steps as group-all, this time for local
            // control.
            if (forceSend || shutterLocal != shutterLocalLast)
            {
                string configString = "ShutterLocal";

                if (channel > 1)
                {
                    configString += channel.ToString();
                }

                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, addressActor, configString, shutterLocal ? "1" : "0"));

                LogAction("Send shutter config to actor: " + configString + " = " + shutterLocal.ToString());

                WriteText("Last" + LowPriorityFilesCello.ShutterLocal, shutterLocal.ToString());
            }
        }
    }
}
