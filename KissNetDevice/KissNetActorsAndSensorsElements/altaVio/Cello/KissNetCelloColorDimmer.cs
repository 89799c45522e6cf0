/*
 * Mirrors dimmer configuration between a Cello dimmer actor and a set of text files under the
 * house base path. ProcessSpecificTelegram takes config events reported by the device and writes
 * each value both to its file and to a matching "Last" file, so the next change check sees no
 * difference and does not echo it back. CheckForSpecificChanges runs its helpers when a watched
 * file changed or a full send is forced. The helpers compare each file with its "Last" copy, queue
 * a config command for every value that differs, and then record the sent value as the new "Last".
 */
using KissNetData.Command;
using KissNetData.Event;
using System;
using System.Globalization;

namespace KissNetDevice.KissNetActorsAndSensorsElements.altaVio.Cello
{
    internal class KissNetCelloColorDimmer : KissNetColorDimmer
    {
        /// <summary>
        /// Replaces the inherited file-set fields with the Cello variants declared below.
        /// </summary>
        public KissNetCelloColorDimmer(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFilesCello();
            lowPriorityFiles = new LowPriorityFilesCello();
        }

        /// <summary>
        /// Only stores incoming values. The returned collection is never filled here, so a caller
        /// always receives an empty set of reply telegrams.
        /// </summary>
        public override KissNetData.KissNetTelegrams ProcessSpecificTelegram(KissNetData.KissNetTelegram telegram)
        {
            KissNetData.KissNetTelegrams Telegrams = new KissNetData.KissNetTelegrams();

            #region Events - Telegrams from device

            // System config events carry the group-all, local and auto-turn-off items. They are
            // handled only when the channel is 1; any other channel or item name is ignored.
            if (telegram is KissNetData.Event.KissNetEventSystemConfig)
            {
                var ConfigEvent = (KissNetData.Event.KissNetEventSystemConfig)telegram;
                if (ConfigEvent.Channel == 1)
                {
                    if (ConfigEvent.Config == LowPriorityFilesCello.DimmerLocal)
                    {
                        // Accepts "true" in any letter case, or "1", either with surrounding
                        // whitespace. Anything else, such as "yes" or "2", is stored as "0".
                        bool LocalValue = (ConfigEvent.Value.Trim().ToLower() == "true" || ConfigEvent.Value.Trim() == "1");
                        // Writing the same text to the "Last" file marks the value as already
                        // known to the device, so CheckGroupAllAndLocal will not send it back.
                        WriteText(LowPriorityFilesCello.DimmerLocal, LocalValue ? "1" : "0");
                        WriteText("Last" + LowPriorityFilesCello.DimmerLocal, LocalValue ? "1" : "0");
                    }
                    else if (ConfigEvent.Config == LowPriorityFilesCello.DimmerGroupAll)
                    {
                        bool DimmerGroupAll = (ConfigEvent.Value.Trim().ToLower() == "true" || ConfigEvent.Value.Trim() == "1");
                        WriteText(LowPriorityFilesCello.DimmerGroupAll, DimmerGroupAll ? "1" : "0");
                        WriteText("Last" + LowPriorityFilesCello.DimmerGroupAll, DimmerGroupAll ? "1" : "0");
                    }
                    else if (ConfigEvent.Config == "DimmerAutoTurnOff")
                    {
                        // The incoming item name is "DimmerAutoTurnOff", but the value is stored
                        // under the AutoTurnOff file key. A non-integer value such as "abc" is
                        // stored as 0.
                        if (!int.TryParse(ConfigEvent.Value, out int AutoTurnOff)) AutoTurnOff = 0;
                        WriteText(LowPriorityFilesCello.AutoTurnOff, AutoTurnOff + "");
                        WriteText("Last" + LowPriorityFilesCello.AutoTurnOff, AutoTurnOff + "");
                    }
                }
            }
            else if (telegram is KissNetData.Event.KissNetEventDimmerConfig)
            {
                // Dimmer config events carry the per-channel dim limits, on-value and speed.
                // Unknown item names are logged and then ignored.
                var ConfigEvent = (KissNetData.Event.KissNetEventDimmerConfig)telegram;
                LogAction($"Dimmer config received [{ConfigEvent.AddressFrom}.{ConfigEvent.Channel}] -> Config={ConfigEvent.Config}, Value={ConfigEvent.Value} (channel {ConfigEvent.Channel})");
                if (ConfigEvent.Config == LowPriorityFilesCello.DimValueStart)
                {
                    // TryParse uses the invariant culture, so a value like "0.5" parses on any
                    // system; a value that does not parse falls back to 0.
                    if (!float.TryParse(ConfigEvent.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float DimValueStart)) DimValueStart = 0;
                    // Stored with three decimals, so a reported "0.5" is written as "0.500".
                    WriteText(LowPriorityFilesCello.DimValueStart, DimValueStart.ToString("0.000"));
                    // The "Last" copy is read back from the file just written, so both files hold
                    // identical text and the next float comparison finds no difference.
                    WriteText("Last" + LowPriorityFilesCello.DimValueStart, ReadText(LowPriorityFilesCello.DimValueStart));
                }
                else if (ConfigEvent.Config == LowPriorityFilesCello.DimValueEnd)
                {
                    // Falls back to 1 rather than 0 when the value does not parse. This is the
                    // same default CheckDimValueLimitsAndSpeed uses when reading the end value.
                    if (!float.TryParse(ConfigEvent.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float DimValueEnd)) DimValueEnd = 1;
                    WriteText(LowPriorityFilesCello.DimValueEnd, DimValueEnd.ToString("0.000"));
                    WriteText("Last" + LowPriorityFilesCello.DimValueEnd, ReadText(LowPriorityFilesCello.DimValueEnd));
                }
                else if (ConfigEvent.Config == LowPriorityFilesCello.DimOnValue)
                {
                    if (!float.TryParse(ConfigEvent.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float DimOnValue)) DimOnValue = 0;
                    WriteText(LowPriorityFilesCello.DimOnValue, DimOnValue.ToString("0.000"));
                    WriteText("Last" + LowPriorityFilesCello.DimOnValue, ReadText(LowPriorityFilesCello.DimOnValue));
                }

                else if (ConfigEvent.Config == LowPriorityFilesCello.DimValueMin)
                {
                    // An unparsable minimum falls back to 0.1, the same default
                    // CheckDimValueLimitsAndSpeed uses when reading this file.
                    if (!float.TryParse(ConfigEvent.Value, NumberStyles.Float, CultureInfo.InvariantCulture, out float DimValueMin)) DimValueMin = 0.1F;
                    WriteText(LowPriorityFilesCello.DimValueMin, DimValueMin.ToString("0.000"));
                    WriteText("Last" + LowPriorityFilesCello.DimValueMin, ReadText(LowPriorityFilesCello.DimValueMin));
                }
                else if (ConfigEvent.Config == LowPriorityFilesCello.DimSpeed)
                {
                    // Speed must parse as a whole number, so "1.5" fails and is stored as 0.
                    if (!int.TryParse(ConfigEvent.Value, out int DimSpeed)) DimSpeed = 0;
                    WriteText(LowPriorityFilesCello.DimSpeed, DimSpeed + "");
                    WriteText("Last" + LowPriorityFilesCello.DimSpeed, ReadText(LowPriorityFilesCello.DimSpeed));
                }
            }

            #endregion Events - Telegrams from device

            return Telegrams;
        }

        /// <summary>
        /// With forceAll, every item is sent regardless of stored state. Otherwise each helper runs
        /// only if one of its own files changed, and inside it each item is still compared with its
        /// "Last" copy, so only differing items are queued.
        /// </summary>
        public override void CheckForSpecificChanges(KissNetData.KissNetTelegrams telegrams, bool forceAll)
        {
            if (forceAll || HasFileChanged(LowPriorityFilesCello.DimmerGroupAll, ".txt") || HasFileChanged(LowPriorityFilesCello.DimmerLocal, ".txt")
                || HasFileChanged(LowPriorityFilesCello.AutoTurnOff, ".txt"))
            {
                CheckGroupAllAndLocal(telegrams, forceAll);
            }

            if (forceAll || HasFileChanged(LowPriorityFilesCello.DimValueStart, ".txt") || HasFileChanged(LowPriorityFilesCello.DimValueEnd, ".txt")
                || HasFileChanged(LowPriorityFilesCello.DimOnValue, ".txt")
                || HasFileChanged(LowPriorityFilesCello.DimValueMin, ".txt") || HasFileChanged(LowPriorityFilesCello.DimSpeed, ".txt"))
            {
                CheckDimValueLimitsAndSpeed(telegrams, forceAll);
            }
        }

        /// <summary>
        /// Each of the three items follows the same pattern: read the current value and its "Last"
        /// copy, queue a system config command when forced or different, then refresh "Last". The
        /// differing read defaults (true against false, 0 against -1) make a missing "Last" file
        /// count as a change, so each value is sent once.
        /// </summary>
        private void CheckGroupAllAndLocal(KissNetData.KissNetTelegrams telegrams, bool forceSend = false)
        {
            bool DimmerGroupAll = ReadBooleanText(LowPriorityFilesCello.DimmerGroupAll, true);
            bool LastDimmerGroupAll = ReadBooleanText("Last" + LowPriorityFilesCello.DimmerGroupAll, false);

            if (forceSend || DimmerGroupAll != LastDimmerGroupAll)
            {
                string ConfigItem = "DimmerGroupAll";
                // System config item names carry the channel number from channel 2 on. Channel 1
                // sends "DimmerGroupAll"; channel 3 sends "DimmerGroupAll3".
                if (Channel > 1) ConfigItem += Channel.ToString();
                // The command is addressed from the cloud address to this device's address and is
                // only added to the caller's collection here.
                telegrams.Add(new KissNetData.Command.KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, ConfigItem, DimmerGroupAll ? "1" : "0"));
                LogAction($"Send dimmer config to actor: {ConfigItem} = {DimmerGroupAll.ToString()}");
                // "Last" is refreshed from the parsed boolean, so it holds its text form "True" or
                // "False" rather than the raw file text.
                WriteText("Last" + LowPriorityFilesCello.DimmerGroupAll, ReadBooleanText(LowPriorityFilesCello.DimmerGroupAll, false).ToString());
            }

            bool DimmerLocal = ReadBooleanText(LowPriorityFilesCello.DimmerLocal, true);
            bool LastDimmerLocale = ReadBooleanText("Last" + LowPriorityFilesCello.DimmerLocal, false);

            if (forceSend || DimmerLocal != LastDimmerLocale)
            {
                string ConfigItem = "DimmerLocal";
                if (Channel > 1) ConfigItem += Channel.ToString();
                telegrams.Add(new KissNetData.Command.KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, ConfigItem, DimmerLocal ? "1" : "0"));
                LogAction($"Send dimmer config to actor: {ConfigItem} = {DimmerLocal.ToString()}");
                WriteText("Last" + LowPriorityFilesCello.DimmerLocal, ReadBooleanText(LowPriorityFilesCello.DimmerLocal, false).ToString());
            }

            int AutoTurnOff = ReadIntegerText(LowPriorityFilesCello.AutoTurnOff, 0);
            int LastAutoTurnOff = ReadIntegerText("Last" + LowPriorityFilesCello.AutoTurnOff, -1);

            if (forceSend || AutoTurnOff != LastAutoTurnOff)
            {
                string ConfigItem = "DimmerAutoTurnOff";
                if (Channel > 1) ConfigItem += Channel.ToString();
                telegrams.Add(new KissNetData.Command.KissNetCommandSystemConfig(GlobalParameters.CloudAddress, Address, ConfigItem, AutoTurnOff.ToString()));
                LogAction($"Send dimmer config to actor: {ConfigItem} = {AutoTurnOff.ToString()}");
                // Unlike the two boolean items, "Last" here is copied as the raw file text.
                WriteText("Last" + LowPriorityFilesCello.AutoTurnOff, ReadText(LowPriorityFilesCello.AutoTurnOff));
            }
        }

        /// <summary>
        /// Follows the same compare, send and record pattern as CheckGroupAllAndLocal, but uses
        /// per-channel dimmer config commands. The channel travels as its own field, so item names
        /// carry no channel suffix.
        /// </summary>
        private void CheckDimValueLimitsAndSpeed(KissNetData.KissNetTelegrams telegrams, bool forceSend = false)
        {
            // Check DimValueStart
            float DimValueStart = ReadFloatText(LowPriorityFilesCello.DimValueStart, 0.0f);
            // A -1 default differs from the current value's 0 default by more than the tolerance,
            // so a missing "Last" file triggers a send.
            float LastDimValueStart = ReadFloatText("Last" + LowPriorityFilesCello.DimValueStart, -1.0f);
            // Floats are compared with a 0.001 tolerance because the values round-trip through
            // three-decimal text. For example, 0.5004 in the file against a "Last" of 0.500
            // differs by 0.0004 and is not resent.
            if (forceSend || Math.Abs(DimValueStart - LastDimValueStart) > 0.001)
            {
                telegrams.Add(new KissNetData.Command.KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel,
                       "DimValueStart", DimValueStart.ToString("0.000")));
                LogAction($"Send dimmer config to actor: DimValueStart = {DimValueStart.ToString("0.000")}");
                WriteText("Last" + LowPriorityFilesCello.DimValueStart, ReadText(LowPriorityFilesCello.DimValueStart));
            }

            // Check DimValueEnd
            float DimValueEnd = ReadFloatText(LowPriorityFilesCello.DimValueEnd, 1.0f);
            float LastDimValueEnd = ReadFloatText("Last" + LowPriorityFilesCello.DimValueEnd, -1.0f);
            if (forceSend || Math.Abs(DimValueEnd - LastDimValueEnd) > 0.001)
            {
                telegrams.Add(new KissNetData.Command.KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel,
                       "DimValueEnd", DimValueEnd.ToString("0.000")));
                LogAction($"Send dimmer config to actor: DimValueEnd = {DimValueEnd.ToString("0.000")}");
                WriteText("Last" + LowPriorityFilesCello.DimValueEnd, ReadText(LowPriorityFilesCello.DimValueEnd));
            }

            // Check DimOnValue
            float DimOnValue = ReadFloatText(LowPriorityFilesCello.DimOnValue, 0.0f);
            float LastDimOnValue = ReadFloatText("Last" + LowPriorityFilesCello.DimOnValue, -1.0f);
            if (forceSend || Math.Abs(DimOnValue - LastDimOnValue) > 0.001)
            {
                telegrams.Add(new KissNetData.Command.KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel,
                       "DimOnValue", DimOnValue.ToString("0.000")));
                LogAction($"Send dimmer config to actor: DimOnValue = {DimOnValue.ToString("0.000")}");
                WriteText("Last" + LowPriorityFilesCello.DimOnValue, ReadText(LowPriorityFilesCello.DimOnValue));
            }

            // Check DimValueMin
            if (ExistsText(LowPriorityFilesCello.DimValueMin))
            {
                // DimValueMin is checked only when its file exists. Unlike the other items, no
                // default minimum is pushed when no file is present.
                float DimValueMin = ReadFloatText(LowPriorityFilesCello.DimValueMin, 0.1F);
                float LastDimValueMin = ReadFloatText("Last" + LowPriorityFilesCello.DimValueMin, -1.0f);
                if (forceSend || Math.Abs(DimValueMin - LastDimValueMin) > 0.001)
                {
                    telegrams.Add(new KissNetData.Command.KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel,
                           "DimValueMin", DimValueMin.ToString("0.000")));
                    LogAction($"Send dimmer config to actor: DimValueMin = {DimValueMin.ToString("0.000")}");
                    WriteText("Last" + LowPriorityFilesCello.DimValueMin, ReadText(LowPriorityFilesCello.DimValueMin));
                }
            }

            // Check DimSpeed
            int DimSpeed = ReadIntegerText(LowPriorityFilesCello.DimSpeed, 0);
            int LastDimSpeed = ReadIntegerText("Last" + LowPriorityFilesCello.DimSpeed, -1);
            // Speed is compared exactly as an integer, with a -1 "Last" default forcing the first
            // send.
            if (forceSend || DimSpeed != LastDimSpeed)
            {
                telegrams.Add(new KissNetData.Command.KissNetCommandDimmerConfig(GlobalParameters.CloudAddress, Address, Channel,
                       "DimSpeed", DimSpeed.ToString()));
                LogAction($"Send dimmer config to actor: DimSpeed = {DimSpeed.ToString()}");
                WriteText("Last" + LowPriorityFilesCello.DimSpeed, ReadText(LowPriorityFilesCello.DimSpeed));
            }
        }

        /// <summary>
        /// Declared with new to hide the base nested class of the same name; it adds no members.
        /// </summary>
        public new class HighPriorityFilesCello : HighPriorityFiles
        {
            public HighPriorityFilesCello()
            {
            }
        }

        /// <summary>
        /// The static strings are file keys, passed as they stand to ReadText and WriteText and
        /// with a ".txt" extension to HasFileChanged. A "Last" prefix gives the key of the copy
        /// that holds the value last sent or received.
        /// </summary>
        public new class LowPriorityFilesCello : LowPriorityFiles
        {
            public LowPriorityFilesCello()
            {
            }
            public static string DimmerGroupAll = "DimmerGroupAll";
            public static string DimmerLocal = "DimmerLocal";
            public static string AutoTurnOff = "AutoTurnOff";
            public static string DimValueStart = "DimValueStart";
            public static string DimValueEnd = "DimValueEnd";
            public static string DimValueMin = "DimValueMin";
            public static string DimOnValue = "DimOnValue";
            public static string DimSpeed = "DimSpeed";
        }
    }
}
