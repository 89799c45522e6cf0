/*
 * Keeps a Cello dimmer channel's settings in step between files and the actor, in both directions.
 * Incoming system-config and dimmer-config events are parsed and written both to a control file
 * and to its strLast-prefixed copy, so both hold the same text. On the outgoing side,
 * CheckForSpecificChanges calls one of two helpers when a watched file changed or forceAll is set.
 * Each helper compares the control file with its copy, adds a command telegram when they differ,
 * and then copies the control value into the copy. Because of that last step, the same change is
 * sent only once.
 */
using System;
using System.Globalization;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;

namespace KissNetDevice.KissNetActorsAndSensorsElements.altaVio.Cello
{
    /// <summary>
    /// Dimmer for device version Cello
    /// </summary>
    class KissNetCelloDimmer : KissNetDimmer
    {
        /// <summary>
        /// Installs the Cello file sets, whose names in LowPriorityFilesCello are used by both the
        /// telegram handler and the change checks.
        /// </summary>
        public KissNetCelloDimmer(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesCello();
            lowPriorityFiles = new LowPriorityFilesCello();
        }

        /// <summary>
        /// Only system-config and dimmer-config events change files here; any other telegram passes
        /// through untouched. The returned collection is always empty.
        /// </summary>
        public override KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            var specificAnswerTelegrams = new KissNetTelegrams();
            if (telegram is KissNetEventSystemConfig)
            {
                var systemConfig = (KissNetEventSystemConfig)telegram;
                // System-config settings are taken only from channel 1; the outgoing side instead
                // adds the channel number to the setting name for channels above 1.
                if (systemConfig.Channel == 1)
                { 
                    if (systemConfig.Config == "DimmerLocal")
                    {
                        // Accepts "true" in any letter case or "1", after trimming. For example, "
                        // True " is stored as "1", while "yes" or an empty value is stored as "0".
                        var locale = systemConfig.Value.Trim().ToLower() == "true" || systemConfig.Value.Trim() == "1";
                        this.WriteText(LowPriorityFilesCello.DimmerLocal, locale ? "1" : "0", false);
                        // Writing the same text to the strLast copy marks the value as already
                        // known, so CheckGroupAllAndLocal finds no difference for it and does not
                        // send it back.
                        this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimmerLocal, locale ? "1" : "0", false);
                    }
                    else if (systemConfig.Config == "DimmerGroupAll")
                    {
                        var all = systemConfig.Value.Trim().ToLower() == "true" || systemConfig.Value.Trim() == "1";
                        this.WriteText(LowPriorityFilesCello.DimmerGroupAll, all ? "1" : "0", false);
                        this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimmerGroupAll, all ? "1" : "0", false);
                    }
                    else if (systemConfig.Config == "DimmerAutoTurnOff")
                    {
                        // Text that is not an integer, such as "abc" or "", is stored as 0.
                        if (!Int32.TryParse(systemConfig.Value, out int AutoTurnOff))
                        {
                            AutoTurnOff = 0;
                        }
                        this.WriteText(LowPriorityFilesCello.AutoTurnOff, AutoTurnOff + string.Empty, false);
                        this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.AutoTurnOff, AutoTurnOff + string.Empty, false);
                    }
                }
            }
            else if (telegram is KissNetEventDimmerConfig)
            {
                var dimConfig = (KissNetEventDimmerConfig)telegram;
                this.LogAction("Dimmer config received [" + telegram.AddressFrom + "." + dimConfig.Channel.ToString() + "] -> Config=" + dimConfig.Config + ", Value=" + dimConfig.Value + " (channel " + dimConfig.Channel.ToString() + ")");
                // Each dimmer setting is parsed, stored in the control file and then mirrored into
                // its strLast copy; a Config name not listed below is ignored.
                if (dimConfig.Config == "DimValueStart")
                {
                    // The float parse uses the invariant culture. A value that does not parse
                    // falls back to 0.0.
                    if (!float.TryParse(dimConfig.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float DimValueStart))
                    {
                        DimValueStart = 0.0f;
                    }
                    // Stored with three decimals, so "0.25" becomes "0.250" and "1.23456" becomes
                    // "1.235".
                    this.WriteText(LowPriorityFilesCello.DimValueStart, DimValueStart.ToString("0.000"), false);
                    // Reads back the text just written, so the strLast copy receives exactly what
                    // the control file now holds.
                    string previousDimValueStart = this.ReadText(LowPriorityFilesCello.DimValueStart, "", false);
                    this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimValueStart, previousDimValueStart, false);
                }
                else if (dimConfig.Config == "DimValueEnd")
                {
                    if (!float.TryParse(dimConfig.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float DimValueEnd))
                    {
                        // Unlike the start value, an unparsable end value falls back to 1.0, the
                        // same default CheckDimValueLimitsAndSpeed uses when reading the end file.
                        DimValueEnd = 1.0f;
                    }
                    this.WriteText(LowPriorityFilesCello.DimValueEnd, DimValueEnd.ToString("0.000"), false);
                    string previousDimValueEnd = this.ReadText(LowPriorityFilesCello.DimValueEnd, "", false);
                    this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimValueEnd, previousDimValueEnd, false);
                }
                else if (dimConfig.Config == "DimOnValue")
                {
                    if (!float.TryParse(dimConfig.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float DimOnValue))
                    {
                        DimOnValue = 0.0f;
                    }
                    this.WriteText(LowPriorityFilesCello.DimOnValue, DimOnValue.ToString("0.000"), false);
                    string previousValue = this.ReadText(LowPriorityFilesCello.DimOnValue, "", false);
                    this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimOnValue, previousValue, false);
                }
                else if (dimConfig.Config == "DimValueMin")
                {
                    if (!float.TryParse(dimConfig.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float DimValueMin))
                    {
                        // Falls back to 0.1, matching the default used when DimValueMin is read
                        // for sending.
                        DimValueMin = 0.1f;
                    }
                    this.WriteText(LowPriorityFilesCello.DimValueMin, DimValueMin.ToString("0.000"), false);
                    string previousValue = this.ReadText(LowPriorityFilesCello.DimValueMin, "", false);
                    this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimValueMin, previousValue, false);
                }
                else if (dimConfig.Config == "DimSpeed")
                {
                    // DimSpeed is an integer and is stored without decimal formatting, for example
                    // "250".
                    if (!Int32.TryParse(dimConfig.Value, out int DimSpeed))
                    {
                        DimSpeed = 0;
                    }
                    this.WriteText(LowPriorityFilesCello.DimSpeed, DimSpeed.ToString() ?? "", false);
                    string previousValue = this.ReadText(LowPriorityFilesCello.DimSpeed, "", false);
                    this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimSpeed, previousValue, false);
                }
            }
            // No answer telegrams are produced by this handler; its effect is only the files it
            // wrote.
            return specificAnswerTelegrams;
        }

        /// <summary>
        /// Create a specific telegram if file changed
        /// </summary>
        /// <param name="telegrams">Telegrams cloud</param>
        /// <param name="forceAll">True if all files must be sent</param>
        public override void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll = false)
        {
            // The three system-config files are checked as a group. A change in any one of them
            // makes the helper compare all three, but only those that differ are sent unless
            // forceAll is set.
            if (forceAll || 
                this.HasFileChanged(LowPriorityFilesCello.DimmerGroupAll) ||
                this.HasFileChanged(LowPriorityFilesCello.DimmerLocal) ||
                this.HasFileChanged(LowPriorityFilesCello.AutoTurnOff))
            {
                this.CheckGroupAllAndLocal(telegrams, forceSend: forceAll);
            }
            // Likewise, a change in any of the five dim-value files runs the comparison for all of
            // them.
            if (forceAll || 
                this.HasFileChanged(LowPriorityFilesCello.DimValueStart) ||
                this.HasFileChanged(LowPriorityFilesCello.DimValueEnd) ||
                this.HasFileChanged(LowPriorityFilesCello.DimOnValue) ||
                this.HasFileChanged(LowPriorityFilesCello.DimValueMin) ||
                this.HasFileChanged(LowPriorityFilesCello.DimSpeed))
            {
                this.CheckDimValueLimitsAndSpeed(telegrams, forceSend: forceAll);
            }
        }

        /// <summary>
        /// For each setting, the control file and its copy are read with different defaults. If
        /// neither file exists, true differs from false and 0 differs from -1, so the setting is
        /// sent once.
        /// </summary>
        private void CheckGroupAllAndLocal(KissNetTelegrams telegrams, bool forceSend = false)
        {
            // dimmer_groupall
            bool dimmer_groupall_ctrl = this.ReadBooleanText(LowPriorityFilesCello.DimmerGroupAll, true);
            bool dimmer_groupall_save = this.ReadBooleanText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimmerGroupAll, false);
            // With forceSend the setting is sent even when control and copy already match.
            if (forceSend || dimmer_groupall_ctrl != dimmer_groupall_save)
            {
                var strDimmer = "DimmerGroupAll";
                // Channel 1 keeps the plain name; channel 3, for example, sends "DimmerGroupAll3".
                if (this.Channel > 1)
                {
                    strDimmer = strDimmer + this.Channel.ToString();
                }
                // The boolean goes to the actor as "1" or "0".
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, strDimmer, dimmer_groupall_ctrl ? "1" : "0"));
                this.LogAction("Send dimmer config to actor: " + strDimmer + " = " + dimmer_groupall_ctrl.ToString());
                // Updates the copy from the control file so the next check sees no difference.
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimmerGroupAll, this.ReadBooleanText(LowPriorityFilesCello.DimmerGroupAll, false).ToString(), false);
            }
            // dimmer_local
            var dimmer_local_ctrl = this.ReadBooleanText(LowPriorityFilesCello.DimmerLocal, true);
            var dimmer_local_save = this.ReadBooleanText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimmerLocal, false);
            if (forceSend || dimmer_local_ctrl != dimmer_local_save)
            {
                var strDimmer = "DimmerLocal";
                if (this.Channel > 1)
                {
                    strDimmer = strDimmer + this.Channel.ToString();
                }
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, strDimmer, dimmer_local_ctrl ? "1" : "0"));
                this.LogAction("Send dimmer config to actor: " + strDimmer + " = " + dimmer_local_ctrl.ToString());
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimmerLocal, this.ReadBooleanText(LowPriorityFilesCello.DimmerLocal, false).ToString(), false);
            }
            // dimmer_auto_turn_off
            var dimmer_auto_turn_off_ctrl = ReadIntegerText(LowPriorityFilesCello.AutoTurnOff, 0);
            // A missing copy reads as -1, so it differs from any auto turn-off value of 0 or more.
            var dimmer_auto_turn_off_save = ReadIntegerText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.AutoTurnOff, -1);
            if (forceSend || dimmer_auto_turn_off_ctrl != dimmer_auto_turn_off_save)
            {
                var strDimmer = "DimmerAutoTurnOff";
                if (this.Channel > 1)
                {
                    strDimmer = strDimmer + this.Channel.ToString();
                }
                // The integer is sent as decimal text, for example 30 as "30".
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, strDimmer, dimmer_auto_turn_off_ctrl + ""));
                this.LogAction("Send dimmer config to actor: " + strDimmer + " = " + dimmer_auto_turn_off_ctrl.ToString());
                // The raw control text is copied, not the parsed integer.
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.AutoTurnOff, this.ReadText(LowPriorityFilesCello.AutoTurnOff, string.Empty, false), false);
            }
        }

        /// <summary>
        /// Dimmer-config commands carry the channel as a separate argument, unlike the
        /// system-config names built in CheckGroupAllAndLocal. Floats are compared with a tolerance
        /// instead of exact equality.
        /// </summary>
        private void CheckDimValueLimitsAndSpeed(KissNetTelegrams telegrams, bool forceSend = false)
        {
            // dimValueStart
            var dimValueStart_ctrl = this.ReadFloatText(LowPriorityFilesCello.DimValueStart, 0.0f);
            // A missing copy reads as -1.0, so any stored start value of 0.0 or more is seen as
            // changed and sent.
            var dimValueStart_save = this.ReadFloatText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimValueStart, -1.0f);
            // Differences up to 0.001 count as equal. For example, 0.5000 against 0.5004 differs
            // by 0.0004 and is not sent, while 0.500 against 0.250 is sent.
            if (forceSend || Math.Abs(dimValueStart_ctrl - dimValueStart_save) > 0.001)
            {
                // The value is sent with three decimals, the same format ProcessSpecificTelegram
                // writes.
                telegrams.Add(new KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel, "DimValueStart", dimValueStart_ctrl.ToString("0.000")));
                this.LogAction("Send dimmer config to actor: DimValueStart = " + dimValueStart_ctrl.ToString("0.000"));
                // Copying the control text makes control and copy equal, so this value is not sent
                // again until the control file changes.
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimValueStart, this.ReadText(LowPriorityFilesCello.DimValueStart, "", false), false);
            }
            // dimValueEnd
            var dimValueEnd_ctrl = this.ReadFloatText(LowPriorityFilesCello.DimValueEnd, 1.0f);
            var dimValueEnd_save = this.ReadFloatText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimValueEnd, -1.0f);
            if (forceSend || Math.Abs(dimValueEnd_ctrl - dimValueEnd_save) > 0.001)
            {
                telegrams.Add(new KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel, "DimValueEnd", dimValueEnd_ctrl.ToString("0.000")));
                this.LogAction("Send dimmer config to actor: DimValueEnd = " + dimValueEnd_ctrl.ToString("0.000"));
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimValueEnd, this.ReadText(LowPriorityFilesCello.DimValueEnd, "", false), false);
            }
            // dimOnValue
            var dimOnValue_ctrl = this.ReadFloatText(LowPriorityFilesCello.DimOnValue, 0.0f);
            var dimOnValue_save = this.ReadFloatText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimOnValue, -1.0f);
            if (forceSend || Math.Abs(dimOnValue_ctrl - dimOnValue_save) > 0.001)
            {
                telegrams.Add(new KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel, "DimOnValue", dimOnValue_ctrl.ToString("0.000")));
                this.LogAction("Send dimmer config to actor: DimOnValue = " + dimOnValue_ctrl.ToString("0.000"));
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimOnValue, this.ReadText(LowPriorityFilesCello.DimOnValue, "", false), false);
            }
            // DimValueMin
            if (this.ExistsText(LowPriorityFilesCello.DimValueMin))
            {
                // Reached only when the DimValueMin control file exists; without it no DimValueMin
                // telegram is produced, even when forceSend is set.
                var dimValueMin_ctrl = this.ReadFloatText(LowPriorityFilesCello.DimValueMin, 0.1f);
                var dimValueMin_save = this.ReadFloatText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimValueMin, -1.0f);
                if (forceSend || Math.Abs(dimValueMin_ctrl - dimValueMin_save) > 0.001)
                {
                    telegrams.Add(new KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel, "DimValueMin", dimValueMin_ctrl.ToString("0.000")));
                    this.LogAction("Send dimmer config to actor: DimValueMin = " + dimValueMin_ctrl.ToString("0.000"));
                    this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimValueMin, this.ReadText(LowPriorityFilesCello.DimValueMin, "", false), false);
                }
            }
            // dimSpeed
            var dimSpeed_ctrl = this.ReadIntegerText(LowPriorityFilesCello.DimSpeed, 0);
            var dimSpeed_save = this.ReadIntegerText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimSpeed, -1);
            // DimSpeed is an integer, so it is compared exactly; a missing copy reads as -1 and
            // differs from the default 0.
            if (forceSend || dimSpeed_ctrl != dimSpeed_save)
            {
                // Sent as plain integer text on the same channel as the other dim values.
                telegrams.Add(new KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel, "DimSpeed", dimSpeed_ctrl + ""));
                this.LogAction("Send dimmer config to actor: DimSpeed = " + dimSpeed_ctrl.ToString());
                this.WriteText(LowPriorityFilesCello.strLast + LowPriorityFilesCello.DimSpeed, this.ReadText(LowPriorityFilesCello.DimSpeed, "", false), false);
            }
        }

        /// <summary>
        /// High priority files for InternetDevice Cello Dimmer
        /// </summary>
        public class HighPriorityFilesCello : HighPriorityFiles
        {
            /// <summary>
            /// Adds no files of its own to the high priority set.
            /// </summary>
            public HighPriorityFilesCello() : base()
            {
            }
        }

        /// <summary>
        /// Low priority files for InternetDevice Cello Dimmer
        /// </summary>
        public class LowPriorityFilesCello : LowPriorityFiles
        {
            /// <summary>
            /// Each name is used as a control file and, prefixed with strLast, as the copy holding
            /// the last value sent or received for that setting.
            /// </summary>
            public static string DimmerGroupAll = "DimmerGroupAll";
            public static string DimmerLocal = "DimmerLocal";
            public static string AutoTurnOff = "AutoTurnOff";
            public static string DimValueStart = "DimValueStart";
            public static string DimValueEnd = "DimValueEnd";
            public static string DimValueMin = "DimValueMin";
            public static string DimOnValue = "DimOnValue";
            public static string DimSpeed = "DimSpeed";

            /// <summary>
            /// Only sets up the base file set; the names above are static and read without an
            /// instance.
            /// </summary>
            public LowPriorityFilesCello() : base()
            {
            }
        }
    }
}
