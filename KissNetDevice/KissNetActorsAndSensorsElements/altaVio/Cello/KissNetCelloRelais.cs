/*
 * Keeps a Cello relay's group-all, local and auto-turn-off settings in step between the device and
 * the house files, where each setting has a setting file and a "last" file holding the value
 * already in step with the device. ProcessSpecificTelegram takes system-config events for channel
 * 1 or 2 and writes the reported value into both files, so the two agree and the change check
 * sends nothing back. CheckForSpecificChanges runs the other way: when a setting file differs from
 * its "last" file, CheckGroupAllAndLocal queues a system-config command for that value and then
 * copies the value into the "last" file.
 */
using System;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;

namespace KissNetDevice.KissNetActorsAndSensorsElements.altaVio.Cello
{
    /// <summary>
    /// Relais for device version Cello
    /// </summary>
    public class KissNetCelloRelais : KissNetRelais
    {
        /// <summary>
        /// Assigns the Cello file sets after the base constructor has run, so the nested
        /// LowPriorityFilesCello names below are the ones this element uses.
        /// </summary>
        public KissNetCelloRelais(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesCello();
            lowPriorityFiles = new LowPriorityFilesCello();
        }

        /// <summary>
        /// Process specific answers for Relais type Cello
        /// </summary>
        /// <param name="telegram">Parsed telegram</param>
        /// <returns>Answers to send</returns>
        public override KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            // Nothing is ever added to this list, so every path returns it empty; the method only
            // stores values.
            var specificAnswerTelegrams = new KissNetTelegrams();
            if (telegram is KissNetEventSystemConfig)
            {
                var event_system_config = (KissNetEventSystemConfig)telegram;
                // Channel 1 events use the plain keys and channel 2 events use keys ending in "2".
                // Events for any other channel fall through and are ignored.
                if (event_system_config.Channel == 1)
                {
                    if (event_system_config.Config == "RelaisGroupAll")
                    {
                        // Accepts "true" in any letter case or "1", trimmed. Anything else is
                        // stored as "0".
                        var relais_group_all = event_system_config.Value.Trim().ToLower() == "true" || event_system_config.Value.Trim() == "1";
                        this.WriteText(LowPriorityFilesCello.RelaisGroupAll, relais_group_all ? "1" : "0", false);
                        this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.RelaisGroupAll, relais_group_all ? "1" : "0", false);
                        // Each matched key returns at once, so one event updates at most one
                        // setting.
                        return specificAnswerTelegrams;
                    }
                    if (event_system_config.Config == "RelaisLocal")
                    {
                        var relais_local = event_system_config.Value.Trim().ToLower() == "true" || event_system_config.Value.Trim() == "1";
                        this.WriteText(LowPriorityFilesCello.RelaisLocal, relais_local ? "1" : "0", false);
                        this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.RelaisLocal, relais_local ? "1" : "0", false);
                        return specificAnswerTelegrams;
                    }
                    if (event_system_config.Config == "RelaisAutoTurnOff")
                    {
                        // An auto-turn-off value that is not a whole number is stored as 0.
                        if (!Int32.TryParse(event_system_config.Value, out int AutoTurnOff))
                        {
                            AutoTurnOff = 0;
                        }
                        // Int32.TryParse with default styles allows surrounding spaces, so " 30"
                        // is stored as "30", while "abc" or "1.5" is stored as "0".
                        this.WriteText(LowPriorityFilesCello.AutoTurnOff, AutoTurnOff + string.Empty, false);
                        this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.AutoTurnOff, AutoTurnOff + string.Empty, false);
                        return specificAnswerTelegrams;
                    }
                }
                else if (event_system_config.Channel == 2)
                {
                    // These keys match the ones CheckGroupAllAndLocal builds when Channel is 2,
                    // but both channel branches write the same unsuffixed file names.
                    if (event_system_config.Config == "RelaisGroupAll2")
                    {
                        var relais_group_all = event_system_config.Value.Trim().ToLower() == "true" || event_system_config.Value.Trim() == "1";
                        this.WriteText(LowPriorityFilesCello.RelaisGroupAll, relais_group_all ? "1" : "0", false);
                        this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.RelaisGroupAll, relais_group_all ? "1" : "0", false);
                        return specificAnswerTelegrams;
                    }
                    if (event_system_config.Config == "RelaisLocal2")
                    {
                        var relais_local = event_system_config.Value.Trim().ToLower() == "true" || event_system_config.Value.Trim() == "1";
                        this.WriteText(LowPriorityFilesCello.RelaisLocal, relais_local ? "1" : "0", false);
                        this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.RelaisLocal, relais_local ? "1" : "0", false);
                        return specificAnswerTelegrams;
                    }
                    if (event_system_config.Config == "RelaisAutoTurnOff2")
                    {
                        if (!Int32.TryParse(event_system_config.Value, out int AutoTurnOff))
                        {
                            AutoTurnOff = 0;
                        }
                        this.WriteText(LowPriorityFilesCello.AutoTurnOff, AutoTurnOff + string.Empty, false);
                        this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.AutoTurnOff, AutoTurnOff + string.Empty, false);
                        return specificAnswerTelegrams;
                    }
                }
            }
            return specificAnswerTelegrams;
        }

        /// <summary>
        /// Create a specific telegram if file changed
        /// </summary>
        /// <param name="telegrams">Telegrams cloud</param>
        /// <param name="forceAll">True if all files must be sent</param>
        public override void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll = false)
        {
            // With forceAll all three settings are sent. Otherwise a change in any one of the
            // three files reruns the whole check, yet each setting is sent only if it differs from
            // its own "last" file.
            if (forceAll ||
                this.HasFileChanged(LowPriorityFilesCello.RelaisGroupAll) ||
                this.HasFileChanged(LowPriorityFilesCello.RelaisLocal) ||
                this.HasFileChanged(LowPriorityFilesCello.AutoTurnOff))
            {
                this.CheckGroupAllAndLocal(telegrams, forceSend: forceAll);
            }
        }

        /// <summary>
        /// Sends group-all, local and auto-turn-off. After each send, the "last" file is updated so
        /// the value is not sent again.
        /// </summary>
        private void CheckGroupAllAndLocal(KissNetTelegrams telegrams, bool forceSend = false)
        {
            // relay_group_all
            var relais_groupall_ctrl = this.ReadBooleanText(LowPriorityFilesCello.RelaisGroupAll, true);
            // The current value defaults to true and the last value to false, so a missing file
            // produces one send.
            var relais_groupall_save = this.ReadBooleanText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.RelaisGroupAll, false);
            // A forced send queues the command even when the setting and its "last" file already
            // agree.
            if (forceSend || relais_groupall_ctrl != relais_groupall_save)
            {
                var strRelais = "RelaisGroupAll";
                // Channel 1 uses the plain key. Higher channels append the number, e.g.
                // "RelaisLocal2".
                if (this.Channel > 1)
                {
                    // Channel 2 gives "RelaisGroupAll2", the same key ProcessSpecificTelegram
                    // accepts on channel 2.
                    strRelais = strRelais + this.Channel.ToString();
                }
                // The command carries the value as "1" or "0", matching the text
                // ProcessSpecificTelegram stores on receipt.
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, strRelais, relais_groupall_ctrl ? "1" : "0"));
                this.LogAction("Send relais config to actor: " + strRelais + " = " + relais_groupall_ctrl.ToString());
                // Stores the bool's own text, "True" or "False", rather than "1" or "0". The
                // setting is re-read with default false, so a missing setting file stores "False".
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.RelaisGroupAll, this.ReadBooleanText(LowPriorityFilesCello.RelaisGroupAll, false).ToString(), false);
            }
            // relay_local
            var relais_local_ctrl = this.ReadBooleanText(LowPriorityFilesCello.RelaisLocal, true);
            var relais_local_save = this.ReadBooleanText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.RelaisLocal, false);
            // Same current-true, last-false defaults as group-all, so a missing file gives one
            // send here too.
            if (forceSend || relais_local_ctrl != relais_local_save)
            {
                var strRelais = "RelaisLocal";
                if (this.Channel > 1)
                {
                    strRelais = strRelais + this.Channel.ToString();
                }
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, strRelais, relais_local_ctrl ? "1" : "0"));
                this.LogAction("Send relais config to actor: " + strRelais + " = " + relais_local_ctrl.ToString());
                // Same as group-all: the text stored is "True" or "False", re-read with default
                // false.
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.RelaisLocal, this.ReadBooleanText(LowPriorityFilesCello.RelaisLocal, false).ToString(), false);
            }
            // relais_auto_turn_off
            var auto_turn_off_ctrl = ReadIntegerText(LowPriorityFilesCello.AutoTurnOff, 0);
            // -1 differs from the default current value of 0, so a missing "last" file causes a
            // send.
            var auto_turn_off_save = ReadIntegerText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.AutoTurnOff, -1);
            if (forceSend || auto_turn_off_ctrl != auto_turn_off_save)
            {
                var strRelais = "RelaisAutoTurnOff";
                if (this.Channel > 1)
                {
                    strRelais = strRelais + this.Channel.ToString();
                }
                // The integer is sent as plain decimal text, e.g. 30 becomes "30".
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, strRelais, auto_turn_off_ctrl + ""));
                this.LogAction("Send relais config to actor: " + strRelais + " = " + auto_turn_off_ctrl.ToString());
                // Copies the raw setting text, not the parsed integer, so the "last" file holds
                // exactly what the setting file holds.
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.AutoTurnOff, this.ReadText(LowPriorityFilesCello.AutoTurnOff, string.Empty, false), false);
            }
        }

        /// <summary>
        /// High priority files for InternetDevice Cello Relais
        /// </summary>
        public class HighPriorityFilesCello : HighPriorityFiles
        {
            public HighPriorityFilesCello() : base()
            {
            }
        }

        /// <summary>
        /// Low priority files for InternetDevice Cello Relais
        /// </summary>
        public class LowPriorityFilesCello : LowPriorityFiles
        {
            /// <summary>
            /// Each value serves as a setting file name. Prefixed with strLast, it names the
            /// matching "last" file.
            /// </summary>
            public static string RelaisGroupAll = "RelaisGroupAll";
            public static string RelaisLocal = "RelaisLocal";
            public static string AutoTurnOff = "AutoTurnOff";

            public LowPriorityFilesCello() : base()
            {
            }
        }
    }
}
