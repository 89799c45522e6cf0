/*
 * Handles a Cello touch switch: it turns gesture events into stored-script runs and scene actions,
 * and keeps the switch's settings in step with text entries stored under the house base path.
 * ProcessSpecificTelegram is the entry for incoming events. Gestures go to ExecutePrg, and
 * extra-long clicks also go to ActivateSceneMode or RunOrSaveScene, which return Beep and Led
 * commands for the device. Configuration reports from the device are written both to a setting
 * entry and to its "Last" twin. CheckForSpecificChanges and CheckConfigFiles go the other way:
 * they compare each setting with its "Last" twin and queue commands to the device for the ones
 * that differ. The "SceneModeActivated" flag and the write time of its file are shared between
 * ActivateSceneMode and RunOrSaveScene, so a scene can only be saved shortly after scene mode is
 * armed.
 */
using HouseBaseData;
using HouseBaseData.Controls;
using KissNetData;
using KissNetData.Command;
using KissNetData.Enums;
using KissNetData.Event;
using KissNetDevice.Helper;
using ScriptRunner;
using System;
using System.IO;

namespace KissNetDevice.KissNetActorsAndSensorsElements.altaVio.Cello
{
    /// <summary>
    /// Switch specialisation whose extra state all lives in named text entries: script bodies under
    /// "Prg_…" names, scene names under "Scene…" names, the "SceneModeActivated" flag, and each
    /// setting from LowPriorityFilesCello together with its "Last" copy.
    /// </summary>
    class KissNetCelloSwitch : KissNetSwitch
    {
        #region Constructors

        /// <summary>
        /// Replaces the base file sets with the Cello ones, so that the setting names listed in
        /// LowPriorityFilesCello belong to this device's low-priority files.
        /// </summary>
        public KissNetCelloSwitch(string houseBasePath)
             : base(houseBasePath)
         {
            this.highPriorityFiles = new HighPriorityFilesCello();
            this.lowPriorityFiles = new LowPriorityFilesCello();
        }

        #endregion

        #region Functions

        /// <summary>
        /// Returns the commands to send in reply to one telegram. Only gesture events and
        /// system-config events are handled, and any other telegram yields an empty collection.
        /// Replies come only from extra-long three-click and corner-click gestures; configuration
        /// reports just update stored entries.
        /// </summary>
        public override KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            KissNetTelegrams result = new KissNetTelegrams();

            if (telegram is KissNetEventSwitchGesture)
            {
                KissNetEventSwitchGesture eventSwitchGesture = (KissNetEventSwitchGesture)telegram;

                // These gesture states are dropped before logging, so they never trigger scripts
                // or scene handling and the caller gets an empty result.
                if ((eventSwitchGesture.SwitchGesture == SwitchGesture.Unsupported) ||
                        (eventSwitchGesture.SwitchGesture == SwitchGesture.FalsePress) ||
                        (eventSwitchGesture.SwitchGesture == SwitchGesture.Touched) ||
                        (eventSwitchGesture.SwitchGesture == SwitchGesture.Untouched))
                {
                    return result;
                }

                this.LogAction("Gesture received -> " + eventSwitchGesture.OriginalRawDataWithoutCr);

                // Scripts run for every gesture that passes the filter above, whatever the click
                // mode, and they run before any scene reply is built.
                this.ExecutePrg(eventSwitchGesture);

                // Scene handling is limited to extra-long clicks: three clicks arm scene mode, and
                // a corner click runs or saves the scene linked to that corner. Any other
                // extra-long gesture only runs scripts.
                if (eventSwitchGesture.SwitchClickMode == SwitchClickMode.XLongClick)
                {
                    if (eventSwitchGesture.SwitchGesture == SwitchGesture.ThreeClicks)
                    {
                        result.Add(this.ActivateSceneMode(eventSwitchGesture));
                    }
                    else if ((eventSwitchGesture.SwitchGesture == SwitchGesture.TopLeftClick) ||
                                (eventSwitchGesture.SwitchGesture == SwitchGesture.TopRightClick) ||
                                (eventSwitchGesture.SwitchGesture == SwitchGesture.BottomLeftClick) ||
                                (eventSwitchGesture.SwitchGesture == SwitchGesture.BottomRightClick))
                    {
                        result.Add(this.RunOrSaveScene(eventSwitchGesture));
                    }
                }
            }
            else if (telegram is KissNetEventSystemConfig)
            {
                // Configuration reports come from the device, and each known key is turned into
                // the scale used by the stored entry.
                KissNetEventSystemConfig eventSystemConfig = (KissNetEventSystemConfig)telegram;

                // Reports on any other channel are ignored.
                if (eventSystemConfig.Channel == 1)
                {
                    if (eventSystemConfig.Config == "Sensibility")
                    {
                        int intValue;

                        // When parsing fails the value is taken as 2, so after the offset below it
                        // is stored as 0.
                        if (!int.TryParse(eventSystemConfig.Value, out intValue))
                        {
                            intValue = 2;
                        }

                        // The device value is stored 2 lower, and CheckConfigFiles adds 2 back
                        // before sending. For example, a device value of 4 is stored as 2 and sent
                        // out again as 4.
                        intValue = intValue - 2;

                        this.WriteText(LowPriorityFilesCello.Sensibility, intValue.ToString() + string.Empty);
                        // The "Last" twin gets the same text as the setting. CheckConfigFiles then
                        // sees no difference for this key, so a value the device has just reported
                        // is not sent straight back to it.
                        this.WriteText("Last" + LowPriorityFilesCello.Sensibility, intValue.ToString() + string.Empty);
                    }
                    else if (eventSystemConfig.Config == "Brightness")
                    {
                        int intValue;

                        if (!int.TryParse(eventSystemConfig.Value, out intValue))
                        {
                            intValue = 50;
                        }

                        // Integer division maps the device's brightness to a 0–10 style step, so
                        // any remainder is lost. For example, 55 is stored as 5 and later sent as
                        // 50. An unparsable value defaults to 50 and is stored as 5.
                        intValue = intValue / 10;

                        this.WriteText(LowPriorityFilesCello.Brightness, intValue.ToString() + string.Empty);
                        this.WriteText("Last" + LowPriorityFilesCello.Brightness, intValue.ToString() + string.Empty);
                    }
                    else if (eventSystemConfig.Config == "BrightnessOrientation")
                    {
                        int intValue;

                        if (!int.TryParse(eventSystemConfig.Value, out intValue))
                        {
                            intValue = 40;
                        }

                        // Each raw value is put into a step by its highest threshold strictly
                        // exceeded. For example, 45 becomes 6, 85 becomes 9 (it is not above 85),
                        // and 0 or any negative value becomes 0. The table in CheckConfigFiles
                        // maps steps back, so 45 returns to the device as 50. A parse failure
                        // defaults to 40, which gives step 5.
                        int step;

                        if (intValue > 85)
                        {
                            step = 10;
                        }
                        else if (intValue > 70)
                        {
                            step = 9;
                        }
                        else if (intValue > 60)
                        {
                            step = 8;
                        }
                        else if (intValue > 50)
                        {
                            step = 7;
                        }
                        else if (intValue > 40)
                        {
                            step = 6;
                        }
                        else if (intValue > 30)
                        {
                            step = 5;
                        }
                        else if (intValue > 20)
                        {
                            step = 4;
                        }
                        else if (intValue > 10)
                        {
                            step = 3;
                        }
                        else if (intValue > 5)
                        {
                            step = 2;
                        }
                        else if (intValue > 0)
                        {
                            step = 1;
                        }
                        else
                        {
                            step = 0;
                        }

                        this.WriteText(LowPriorityFilesCello.BrightnessOrientation, step.ToString() + string.Empty);
                        this.WriteText("Last" + LowPriorityFilesCello.BrightnessOrientation, step.ToString() + string.Empty);
                    }
                    else if (eventSystemConfig.Config == "ColorOrientation")
                    {
                        int intValue;

                        // ColorOrientation, TouchMode, SlaveMode and SteckdosenMode are stored
                        // unchanged, and a parse failure stores 0.
                        if (!int.TryParse(eventSystemConfig.Value, out intValue))
                        {
                            intValue = 0;
                        }

                        this.WriteText(LowPriorityFilesCello.ColorOrientation, intValue.ToString() + string.Empty);
                        this.WriteText("Last" + LowPriorityFilesCello.ColorOrientation, intValue.ToString() + string.Empty);
                    }
                    else if (eventSystemConfig.Config == "TouchMode")
                    {
                        int intValue;

                        if (!int.TryParse(eventSystemConfig.Value, out intValue))
                        {
                            intValue = 0;
                        }

                        this.WriteText(LowPriorityFilesCello.TouchMode, intValue.ToString() + string.Empty);
                        this.WriteText("Last" + LowPriorityFilesCello.TouchMode, intValue.ToString() + string.Empty);
                    }
                    else if (eventSystemConfig.Config == "SlaveMode")
                    {
                        int intValue;

                        if (!int.TryParse(eventSystemConfig.Value, out intValue))
                        {
                            intValue = 0;
                        }

                        this.WriteText(LowPriorityFilesCello.SlaveMode, intValue.ToString() + string.Empty);
                        this.WriteText("Last" + LowPriorityFilesCello.SlaveMode, intValue.ToString() + string.Empty);
                    }
                    else if (eventSystemConfig.Config == "SteckdosenMode")
                    {
                        int intValue;

                        if (!int.TryParse(eventSystemConfig.Value, out intValue))
                        {
                            intValue = 0;
                        }

                        this.WriteText(LowPriorityFilesCello.SteckdosenMode, intValue.ToString() + string.Empty);
                        this.WriteText("Last" + LowPriorityFilesCello.SteckdosenMode, intValue.ToString() + string.Empty);
                    }
                    else if (eventSystemConfig.Config == "DisableGroupGestures")
                    {
                        int intValue;

                        if (!int.TryParse(eventSystemConfig.Value, out intValue))
                        {
                            intValue = 0;
                        }

                        // Stored as a boolean that is true only when the reported value is exactly
                        // 1. Any other number, or unparsable text, is stored as false.
                        this.WriteBooleanText(LowPriorityFilesCello.DisableGroupGestures, intValue == 1);
                        this.WriteBooleanText("Last" + LowPriorityFilesCello.DisableGroupGestures, intValue == 1);
                    }
                }
            }

            return result;
        }

        /// <summary>
        /// Runs the user scripts stored for one gesture. A script runs only when the text stored
        /// under its name is non-empty. One gesture can start several scripts: one chosen by click
        /// mode, one chosen by position, and "Prg_Custom".
        /// </summary>
        private void ExecutePrg(KissNetEventSwitchGesture switchGesture)
        {
            string scriptName = null;

            // A known click mode marks a click gesture. With an unknown click mode the gesture is
            // treated as a swipe in the else branch.
            if (switchGesture.SwitchClickMode != SwitchClickMode.Unknown)
            {
                if (switchGesture.SwitchClickMode == SwitchClickMode.ShortClick)
                {
                    scriptName = "Prg_Short";
                }
                else if (switchGesture.SwitchClickMode == SwitchClickMode.LongClick)
                {
                    scriptName = "Prg_Long";
                }
                else if (switchGesture.SwitchClickMode == SwitchClickMode.XLongClick)
                {
                    scriptName = "Prg_Xlong";
                }

                // Prg_Short, Prg_Long or Prg_Xlong gets the gesture's enum name as its second
                // parameter, so one script can tell apart which area was pressed.
                if (!string.IsNullOrEmpty(scriptName) && !string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
                {
                    string parameter2 = switchGesture.SwitchGesture.ToString();

                    ScriptRunnerHelper.RunScript(
                        this,
                        scriptName,
                        this,
                        null,
                        double.MinValue,
                        parameter2,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null);
                }

                // Only one of the position scripts in this chain runs. Extra-long corner clicks
                // and extra-long full touch get their own scripts. Because of the branch order, an
                // extra-long top-left click runs Prg_ClickTopLeft and not Prg_LeftClick.
                if ((switchGesture.SwitchGesture == SwitchGesture.FullTouch) && (switchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
                {
                    scriptName = "Prg_FullTouch";

                    if (!string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
                    {
                        // Position scripts get the click mode as text, not the gesture name.
                        string parameter2 = KissNetSwitch.ConvertClickModeToString(switchGesture.SwitchClickMode);

                        ScriptRunnerHelper.RunScript(
                            this,
                            scriptName,
                            this,
                            null,
                            double.MinValue,
                            parameter2,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null);
                    }
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.TopLeftClick) && (switchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
                {
                    scriptName = "Prg_ClickTopLeft";

                    if (!string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
                    {
                        string parameter2 = KissNetSwitch.ConvertClickModeToString(switchGesture.SwitchClickMode);

                        ScriptRunnerHelper.RunScript(
                            this,
                            scriptName,
                            this,
                            null,
                            double.MinValue,
                            parameter2,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null);
                    }
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.BottomLeftClick) && (switchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
                {
                    scriptName = "Prg_ClickBottomLeft";

                    if (!string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
                    {
                        string parameter2 = KissNetSwitch.ConvertClickModeToString(switchGesture.SwitchClickMode);

                        ScriptRunnerHelper.RunScript(
                            this,
                            scriptName,
                            this,
                            null,
                            double.MinValue,
                            parameter2,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null);
                    }
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.LeftClick) ||
                            (switchGesture.SwitchGesture == SwitchGesture.TopLeftClick) ||
                            (switchGesture.SwitchGesture == SwitchGesture.BottomLeftClick))
                {
                    // Reached by plain left clicks and by top-left or bottom-left clicks that are
                    // not extra-long, since the extra-long corner cases were taken above.
                    scriptName = "Prg_LeftClick";

                    if (!string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
                    {
                        string parameter2 = KissNetSwitch.ConvertClickModeToString(switchGesture.SwitchClickMode);

                        ScriptRunnerHelper.RunScript(
                            this,
                            scriptName,
                            this,
                            null,
                            double.MinValue,
                            parameter2,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null);
                    }
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.TopRightClick) && (switchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
                {
                    scriptName = "Prg_ClickTopRight";

                    if (!string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
                    {
                        string parameter2 = KissNetSwitch.ConvertClickModeToString(switchGesture.SwitchClickMode);

                        ScriptRunnerHelper.RunScript(
                            this,
                            scriptName,
                            this,
                            null,
                            double.MinValue,
                            parameter2,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null);
                    }
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.BottomRightClick) && (switchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
                {
                    scriptName = "Prg_ClickBottomRight";

                    if (!string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
                    {
                        string parameter2 = KissNetSwitch.ConvertClickModeToString(switchGesture.SwitchClickMode);

                        ScriptRunnerHelper.RunScript(
                            this,
                            scriptName,
                            this,
                            null,
                            double.MinValue,
                            parameter2,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null);
                    }
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.RightClick) ||
                            (switchGesture.SwitchGesture == SwitchGesture.TopRightClick) ||
                            (switchGesture.SwitchGesture == SwitchGesture.BottomRightClick))
                {
                    // Right-hand counterpart: plain right clicks and top-right or bottom-right
                    // clicks that are not extra-long.
                    scriptName = "Prg_RightClick";

                    if (!string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
                    {
                        string parameter2 = KissNetSwitch.ConvertClickModeToString(switchGesture.SwitchClickMode);

                        ScriptRunnerHelper.RunScript(
                            this,
                            scriptName,
                            this,
                            null,
                            double.MinValue,
                            parameter2,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null,
                            null);
                    }
                }
            }
            else
            {
                // Single and double swipes in the same direction share one script. Double top and
                // double bottom swipes have their own scripts, and any swipe not listed leaves
                // scriptName null, so nothing runs here.
                if ((switchGesture.SwitchGesture == SwitchGesture.TopRightSwipe) ||
                     (switchGesture.SwitchGesture == SwitchGesture.DoubleTopRightSwipe))
                {
                    scriptName = "Prg_SwipeTopToRight";
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.TopLeftSwipe) ||
                            (switchGesture.SwitchGesture == SwitchGesture.DoubleTopLeftSwipe))
                {
                    scriptName = "Prg_SwipeTopToLeft";
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.BottomRightSwipe) ||
                            (switchGesture.SwitchGesture == SwitchGesture.DoubleBottomRightSwipe))
                {
                    scriptName = "Prg_SwipeBottomToRight";
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.BottomLeftSwipe) ||
                            (switchGesture.SwitchGesture == SwitchGesture.DoubleBottomLeftSwipe))
                {
                    scriptName = "Prg_SwipeBottomToLeft";
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.LeftBottomSwipe) ||
                            (switchGesture.SwitchGesture == SwitchGesture.DoubleLeftBottomSwipe))
                {
                    scriptName = "Prg_SwipeLeftToBottom";
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.LeftTopSwipe) ||
                            (switchGesture.SwitchGesture == SwitchGesture.DoubleLeftTopSwipe))
                {
                    scriptName = "Prg_SwipeLeftToTop";
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.RightBottomSwipe) ||
                            (switchGesture.SwitchGesture == SwitchGesture.DoubleRightBottomSwipe))
                {
                    scriptName = "Prg_SwipeRightToBottom";
                }
                else if ((switchGesture.SwitchGesture == SwitchGesture.RightTopSwipe) ||
                            (switchGesture.SwitchGesture == SwitchGesture.DoubleRightTopSwipe))
                {
                    scriptName = "Prg_SwipeRightToTop";
                }
                else if (switchGesture.SwitchGesture == SwitchGesture.DoubleTopSwipe)
                {
                    scriptName = "Prg_DoubleSwipeToTop";
                }
                else if (switchGesture.SwitchGesture == SwitchGesture.DoubleBottomSwipe)
                {
                    scriptName = "Prg_DoubleSwipeToBottom";
                }

                if (!string.IsNullOrEmpty(scriptName) && !string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
                {
                    // The second parameter tells the two kinds apart within a shared script.
                    // Single swipes and the double top and bottom swipes pass "Long", and double
                    // directional swipes pass "Short". For example, DoubleTopRightSwipe runs
                    // Prg_SwipeTopToRight with "Short".
                    string parameter2 = (switchGesture.SwitchGesture == SwitchGesture.LeftTopSwipe ||
                                            switchGesture.SwitchGesture == SwitchGesture.LeftBottomSwipe ||
                                            switchGesture.SwitchGesture == SwitchGesture.RightTopSwipe ||
                                            switchGesture.SwitchGesture == SwitchGesture.RightBottomSwipe ||
                                            switchGesture.SwitchGesture == SwitchGesture.TopRightSwipe ||
                                            switchGesture.SwitchGesture == SwitchGesture.TopLeftSwipe ||
                                            switchGesture.SwitchGesture == SwitchGesture.BottomRightSwipe ||
                                            switchGesture.SwitchGesture == SwitchGesture.BottomLeftSwipe ||
                                            switchGesture.SwitchGesture == SwitchGesture.DoubleTopSwipe ||
                                            switchGesture.SwitchGesture == SwitchGesture.DoubleBottomSwipe) ? "Long" : "Short";

                    ScriptRunnerHelper.RunScript(
                        this,
                        scriptName,
                        this,
                        null,
                        double.MinValue,
                        parameter2,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null);
                }
            }

            // Prg_Custom is a catch-all script that sees clicks and swipes alike, after the
            // specific scripts above have run.
            scriptName = "Prg_Custom";

            // Untouched is not excluded here, but ProcessSpecificTelegram filters it out before
            // calling this method. The entry must exist and hold non-empty text.
            if ((switchGesture.SwitchGesture != SwitchGesture.Unsupported) &&
                    (switchGesture.SwitchGesture != SwitchGesture.FalsePress) &&
                    (switchGesture.SwitchGesture != SwitchGesture.Touched) &&
                    this.ExistsText(scriptName) && 
                    !string.IsNullOrEmpty(this.ReadText(scriptName, "", false)))
            {
                string parameter2 = switchGesture.SwitchGesture.ToString();
                // Click gestures pass the click mode as the third parameter, and other gestures
                // pass the swipe angle.
                string parameter3 = switchGesture.IsClickGesture ? KissNetSwitch.ConvertClickModeToString(switchGesture.SwitchClickMode) : switchGesture.SwitchAngle.ToString();

                ScriptRunnerHelper.RunScript(
                    this,
                    scriptName,
                    this,
                    null,
                    double.MinValue,
                    parameter2,
                    parameter3,
                    null,
                    null,
                    null,
                    null,
                    null,
                    null,
                    null);
            }
        }

        /// <summary>
        /// Arms scene mode after an extra-long three-click and returns commands that signal it on
        /// the device. The gesture is checked again here, so any other gesture returns an empty
        /// collection.
        /// </summary>
        public KissNetTelegrams ActivateSceneMode(KissNetEventSwitchGesture eventSwitchGesture)
        {
            KissNetTelegrams result = new KissNetTelegrams();

            // Commands from the scene methods are addressed by the DeviceId derived from the
            // device address, while CheckConfigFiles uses this.Address.
            KissNetHelper.ManufacturerAndDeviceInfo deviceInfo = KissNetHelper.GetManufacturerAndDeviceInfo(this.DeviceAddress);

            if ((eventSwitchGesture.SwitchGesture == SwitchGesture.ThreeClicks) && (eventSwitchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
            {
                // The write time of SceneModeActivated.txt starts the 10-second window checked in
                // RunOrSaveScene. Writing false first means a new true value is written even when
                // the flag was already set.
                this.WriteBooleanText("SceneModeActivated", false);
                this.WriteBooleanText("SceneModeActivated", true);
                result.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, deviceInfo.DeviceId, "Beep", "200"));
                // Uses the same seven-field Led layout that RunOrSaveScene builds, here with all
                // four corner fields at 7 and a last field of 10000 instead of 1000.
                result.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, deviceInfo.DeviceId, "Led", "7,7,0,0,7,7,10000"));
            }

            return result;
        }

        /// <summary>
        /// Handles an extra-long corner click. Within 10 seconds of arming scene mode it saves this
        /// device's outputs into the corner's scene; otherwise it runs that scene. Either way it
        /// returns an Led command that marks the corner and clears the flag.
        /// </summary>
        public KissNetTelegrams RunOrSaveScene(KissNetEventSwitchGesture eventSwitchGesture)
        {
            KissNetTelegrams result = new KissNetTelegrams();

            KissNetHelper.ManufacturerAndDeviceInfo deviceInfo = KissNetHelper.GetManufacturerAndDeviceInfo(this.DeviceAddress);

            DateTime lastWriteTime = File.GetLastWriteTime(Path.Combine(this.HouseBasePath, "SceneModeActivated.txt"));
            // The flag counts as active only if it is true and its file was written no more than
            // 10 seconds ago. A true flag that is older than that counts as inactive, so the click
            // runs the scene instead of saving it.
            bool sceneModeActive = this.ReadBooleanText("SceneModeActivated", false) && (DateTime.Now.Subtract(lastWriteTime).TotalSeconds <= 10);

            string sceneName = "";

            // Each corner reads its scene name from its own entry. CheckForSpecificChanges seeds
            // these entries with "TopLeft", "TopRight", "BottomLeft" and "BottomRight" when they
            // are missing.
            if ((eventSwitchGesture.SwitchGesture == SwitchGesture.TopLeftClick) && (eventSwitchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
            {
                sceneName = this.ReadText("SceneTopLeft", "", false);
            }
            else if ((eventSwitchGesture.SwitchGesture == SwitchGesture.TopRightClick) && (eventSwitchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
            {
                sceneName = this.ReadText("SceneTopRight", "", false);
            }
            else if ((eventSwitchGesture.SwitchGesture == SwitchGesture.BottomLeftClick) && (eventSwitchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
            {
                sceneName = this.ReadText("SceneBottomLeft", "", false);
            }
            else if ((eventSwitchGesture.SwitchGesture == SwitchGesture.BottomRightClick) && (eventSwitchGesture.SwitchClickMode == SwitchClickMode.XLongClick))
            {
                sceneName = this.ReadText("SceneBottomRight", "", false);
            }

            // A blank or whitespace-only scene name returns an empty collection and leaves the
            // scene-mode flag as it was.
            if (!string.IsNullOrWhiteSpace(sceneName))
            {
                HBScene scene = HBScene.CreateOrGetScene(sceneName, "", this.HouseBaseRootOrBestGuess);

                if (sceneModeActive)
                {
                    // Saving covers every relay, dimmer and shutter found for this device address.
                    // Each one is removed from the scene and added again, so its entry is replaced
                    // instead of kept alongside.
                    foreach (KissNetRelais relais in KissNetRelais.FindRelaiss(new HBRoot(this.HouseBaseRootOrBestGuess), this.DeviceAddress, "", "", -1))
                    {
                        scene.RemoveRelaisFromScene(relais.EntryName);
                        scene.AddRelaisScene(relais.EntryName, this.HouseBaseRootOrBestGuess);
                    }

                    foreach (KissNetDimmer dimmer in KissNetDimmer.FindDimmers(new HBRoot(this.HouseBaseRootOrBestGuess), this.DeviceAddress, "", "", -1))
                    {
                        scene.RemoveDimmerFromScene(dimmer.EntryName);
                        scene.AddDimmer(dimmer.EntryName, this.HouseBaseRootOrBestGuess);
                    }

                    foreach (KissNetShutter shutter in KissNetShutter.FindShutters(new HBRoot(this.HouseBaseRootOrBestGuess), this.DeviceAddress, "", "", -1))
                    {
                        scene.RemoveShutterFromScene(shutter.EntryName);
                        scene.AddShutterScene(shutter.EntryName, this.HouseBaseRootOrBestGuess);
                    }

                    result.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, deviceInfo.DeviceId, "Beep", "200"));
                }
                else
                {
                    // Running goes through a ScriptRunner command text of the form RunScene
                    // "name", 255, with the scene name in quotes.
                    string parameterString = "RunScene \"" + sceneName + "\", 255";

                    ScriptRunnerWrapper.RunScript(
                        this.HouseBaseRootOrBestGuess,
                        this,
                        null,
                        parameterString,
                        null,
                        Double.MinValue,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null,
                        null);

                    // This line is logged once RunScript returns, without checking any result from
                    // it.
                    this.LogAction("[ScriptRunner] Scene " + sceneName + " successfully executed");
                }

                // Builds the Led fields with 7 for the corner that was pressed, 1 for the other
                // corners, and the middle two fields fixed at 0. For example, a top-right click
                // gives "1,7,0,0,1,1", which is sent as "1,7,0,0,1,1,1000".
                string parameters = "";
                parameters += (eventSwitchGesture.SwitchGesture == SwitchGesture.TopLeftClick) ? "7" : "1";
                parameters += ",";
                parameters += (eventSwitchGesture.SwitchGesture == SwitchGesture.TopRightClick) ? "7" : "1";
                parameters += ",0,0,";
                parameters += (eventSwitchGesture.SwitchGesture == SwitchGesture.BottomLeftClick) ? "7" : "1";
                parameters += ",";
                parameters += (eventSwitchGesture.SwitchGesture == SwitchGesture.BottomRightClick) ? "7" : "1";

                result.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, deviceInfo.DeviceId, "Led", parameters + ",1000"));

                // The flag is cleared after both saving and running, so arming allows only one
                // save. The next corner click runs the scene again.
                this.WriteBooleanText("SceneModeActivated", false);
            }

            return result;
        }

        /// <summary>
        /// Called with the outgoing telegram collection. It first makes sure each corner has a
        /// scene name. It then calls CheckConfigFiles only when forced or when one of the nine
        /// setting files has changed, so unchanged settings cost no further reads.
        /// </summary>
        public override void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
            if (!this.ExistsText("SceneTopLeft"))
            {
                // Defaults are written only when an entry is missing, so names a user has set are
                // never overwritten.
                this.WriteText("SceneTopLeft", "TopLeft", false);
            }

            if (!this.ExistsText("SceneTopRight"))
            {
                this.WriteText("SceneTopRight", "TopRight", false);
            }

            if (!this.ExistsText("SceneBottomLeft"))
            {
                this.WriteText("SceneBottomLeft", "BottomLeft", false);
            }

            if (!this.ExistsText("SceneBottomRight"))
            {
                this.WriteText("SceneBottomRight", "BottomRight", false);
            }

            if (forceAll || 
                    this.HasFileChanged(LowPriorityFilesCello.Sensibility) ||
                    this.HasFileChanged(LowPriorityFilesCello.Brightness) ||
                    this.HasFileChanged(LowPriorityFilesCello.BrightnessOrientation) ||
                    this.HasFileChanged(LowPriorityFilesCello.DebugMode) ||
                    this.HasFileChanged(LowPriorityFilesCello.TouchMode) ||
                    this.HasFileChanged(LowPriorityFilesCello.ColorOrientation) ||
                    this.HasFileChanged(LowPriorityFilesCello.SlaveMode) || 
                    this.HasFileChanged(LowPriorityFilesCello.SteckdosenMode) ||
                    this.HasFileChanged(LowPriorityFilesCello.DisableGroupGestures))
            {
                this.CheckConfigFiles(telegrams, forceAll);
            }
        }

        /// <summary>
        /// Compares each setting with its "Last" twin and appends config commands to the given
        /// collection. After sending, it copies the setting into the twin, so each change is sent
        /// once. forceSend sends every group regardless.
        /// </summary>
        private void CheckConfigFiles(KissNetTelegrams telegrams, bool forceSend = false)
        {
            // The fallbacks for missing settings are 0, 5, 5 and 0, which are sent as 2, 50, 40
            // and 0.
            int sensibilityValue = this.ReadIntegerText(LowPriorityFilesCello.Sensibility, 0);
            // int.MinValue as the fallback for a missing twin makes any real setting differ from
            // it, so a setting without history is sent on the first check.
            int lastSensibilityValue = this.ReadIntegerText("Last" + LowPriorityFilesCello.Sensibility, int.MinValue);

            int brightnessValue = this.ReadIntegerText(LowPriorityFilesCello.Brightness, 5);
            int lastBrightnessValue = this.ReadIntegerText("Last" + LowPriorityFilesCello.Brightness, int.MinValue);

            int brightnessOrientationValue = this.ReadIntegerText(LowPriorityFilesCello.BrightnessOrientation, 5);
            int lastBrightnessOrientationValue = this.ReadIntegerText("Last" + LowPriorityFilesCello.BrightnessOrientation, int.MinValue);

            int colorOrientationValue = this.ReadIntegerText(LowPriorityFilesCello.ColorOrientation, 0);
            int lastColorOrientationValue = this.ReadIntegerText("Last" + LowPriorityFilesCello.ColorOrientation, int.MinValue);

            // These four settings travel as one group. A change in any one of them resends all
            // four and refreshes all four twins.
            if (forceSend || 
                    (sensibilityValue != lastSensibilityValue) ||
                    (brightnessValue != lastBrightnessValue) ||
                    (brightnessOrientationValue != lastBrightnessOrientationValue) ||
                    (colorOrientationValue != lastColorOrientationValue))
            {
                // Reverses the offset applied when the device reported the value: stored 0 is sent
                // as 2.
                int sensorValue = sensibilityValue + 2;
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, this.Address, "Sensibility", sensorValue.ToString() + string.Empty));

                // Reverses the division by 10: stored 7 is sent as 70.
                int brightnessText = brightnessValue * 10;
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, this.Address, "Brightness", brightnessText.ToString() + string.Empty));
                int brightnessOrientationText = 0;

                // Maps the 1–10 step back to a raw level, reversing the thresholds in
                // ProcessSpecificTelegram. There is no default case, so a step of 0 or any value
                // outside 1–10 sends 0.
                switch (brightnessOrientationValue)
                {
                    case 1:
                        brightnessOrientationText = 5;
                        break;

                    case 2:
                        brightnessOrientationText = 10;
                        break;

                    case 3:
                        brightnessOrientationText = 20;
                        break;

                    case 4:
                        brightnessOrientationText = 30;
                        break;

                    case 5:
                        brightnessOrientationText = 40;
                        break;

                    case 6:
                        brightnessOrientationText = 50;
                        break;

                    case 7:
                        brightnessOrientationText = 60;
                        break;

                    case 8:
                        brightnessOrientationText = 70;
                        break;

                    case 9:
                        brightnessOrientationText = 85;
                        break;

                    case 10:
                        brightnessOrientationText = 100;
                        break;
                }

                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, this.Address, "BrightnessOrientation", brightnessOrientationText.ToString() + string.Empty));

                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, this.Address, "ColorOrientation", colorOrientationValue.ToString() + string.Empty));

                this.LogAction("Send switch config to sensor: Sensibility = " + sensorValue.ToString() +
                                ", Brightness = " + brightnessText.ToString() + ", BrightnessOrientation = " +
                                brightnessOrientationText + ", ColorOrientation = " + colorOrientationValue.ToString() + ", " );

                // Each twin gets the raw text of its setting. If the setting is missing, the twin
                // becomes the empty string.
                this.WriteText("Last" + LowPriorityFilesCello.Sensibility, this.ReadText(LowPriorityFilesCello.Sensibility, string.Empty));
                this.WriteText("Last" + LowPriorityFilesCello.Brightness, this.ReadText(LowPriorityFilesCello.Brightness, string.Empty));
                this.WriteText("Last" + LowPriorityFilesCello.BrightnessOrientation, this.ReadText(LowPriorityFilesCello.BrightnessOrientation, string.Empty));
                this.WriteText("Last" + LowPriorityFilesCello.ColorOrientation, this.ReadText(LowPriorityFilesCello.ColorOrientation, string.Empty));
            }

            // DebugMode is only sent to the device here; ProcessSpecificTelegram has no branch
            // that stores it. When both entries are missing, both read as false, so nothing is
            // sent unless forced.
            bool debugModeOn = this.ReadBooleanText(LowPriorityFilesCello.DebugMode, false);
            bool lastDebugModeOn = this.ReadBooleanText("Last" + LowPriorityFilesCello.DebugMode, false);

            if (forceSend || (debugModeOn != lastDebugModeOn) )
            {
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, this.Address, "DebugMode", debugModeOn ? "1" : "0"));

                this.LogAction("Send switch config to sensor: DebugMode = " + debugModeOn.ToString());
                // The twin is written with the bool's own text form, not with the raw text of the
                // setting.
                this.WriteText("Last" + LowPriorityFilesCello.DebugMode, this.ReadBooleanText(LowPriorityFilesCello.DebugMode, false).ToString());
            }

            int touchModeValue = this.ReadIntegerText(LowPriorityFilesCello.TouchMode, 0);
            int lastTouchModeValue = this.ReadIntegerText("Last" + LowPriorityFilesCello.TouchMode, int.MinValue);

            if (forceSend || (touchModeValue != lastTouchModeValue))
            {
                telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, this.Address, "TouchMode", touchModeValue.ToString() + string.Empty));

                this.LogAction("Send switch config to sensor: TouchMode = " + touchModeValue.ToString());
                this.WriteText("Last" + LowPriorityFilesCello.TouchMode, this.ReadText(LowPriorityFilesCello.TouchMode, string.Empty));
            }

            // SlaveMode, SteckdosenMode and DisableGroupGestures are checked only when their
            // setting entry exists, so devices without them get no such commands even when
            // forceSend is set.
            if (this.ExistsText(LowPriorityFilesCello.SlaveMode))
            {
                int slaveModeValue = this.ReadIntegerText(LowPriorityFilesCello.SlaveMode, 0);
                int lastSlaveModeValue = this.ReadIntegerText("Last" + LowPriorityFilesCello.SlaveMode, int.MinValue);

                if (forceSend || (slaveModeValue != lastSlaveModeValue))
                {
                    telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, this.Address, "SlaveMode", slaveModeValue.ToString() + string.Empty));

                    this.LogAction("Send switch config to sensor: SlaveMode = " + slaveModeValue.ToString());
                    this.WriteText("Last" + LowPriorityFilesCello.SlaveMode, this.ReadText(LowPriorityFilesCello.SlaveMode, string.Empty));
                }
            }

            if (this.ExistsText(LowPriorityFilesCello.SteckdosenMode))
            {
                int steckdosenModeValue = this.ReadIntegerText(LowPriorityFilesCello.SteckdosenMode, 0);
                int lastSteckdosenModeValue = this.ReadIntegerText("Last" + LowPriorityFilesCello.SteckdosenMode, int.MinValue);

                if (forceSend || (steckdosenModeValue != lastSteckdosenModeValue))
                {
                    telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, this.Address, "SteckdosenMode", steckdosenModeValue.ToString() + string.Empty));

                    this.LogAction("Send switch config to sensor: SteckdosenMode = " + steckdosenModeValue.ToString());
                    this.WriteText("Last" + LowPriorityFilesCello.SteckdosenMode, this.ReadText(LowPriorityFilesCello.SteckdosenMode, string.Empty));
                }
            }

            if (this.ExistsText(LowPriorityFilesCello.DisableGroupGestures))
            {
                bool disableGroupGesturesOn = this.ReadBooleanText(LowPriorityFilesCello.DisableGroupGestures, false);
                bool lastDisableGroupGesturesOn = this.ReadBooleanText("Last" + LowPriorityFilesCello.DisableGroupGestures, false);

                if (forceSend || (disableGroupGesturesOn != lastDisableGroupGesturesOn))
                {
                    telegrams.Add(new KissNetCommandSystemConfig(GlobalParameters.CloudAddress, this.Address, "DisableGroupGestures", disableGroupGesturesOn ? "1" : "0"));

                    this.LogAction("Send switch config to sensor: DisableGroupGestures = " + disableGroupGesturesOn.ToString());
                    this.WriteText("Last" + LowPriorityFilesCello.DisableGroupGestures, this.ReadText(LowPriorityFilesCello.DisableGroupGestures, string.Empty));
                }
            }
        }

        #endregion

        /// <summary>
        /// Adds no entries to the base high-priority set. It exists so the constructor can install
        /// a Cello-specific type for it.
        /// </summary>
        public class HighPriorityFilesCello : KissNetSwitch.HighPriorityFiles
        {

        }

        /// <summary>
        /// Names of the setting entries this switch syncs. Each name is also used with the prefix
        /// "Last" for the twin that records the value most recently sent or received.
        /// </summary>
        public class LowPriorityFilesCello : KissNetSwitch.LowPriorityFiles
        {
            public static string Sensibility = "Sensibility";
            public static string Brightness = "Brightness";
            public static string BrightnessOrientation = "BrightnessOrientation";
            public static string DebugMode = "DebugMode";
            public static string TouchMode = "TouchMode";
            public static string ColorOrientation = "ColorOrientation";
            public static string SlaveMode = "SlaveMode";
            public static string SteckdosenMode = "SteckdosenMode";
            public static string DisableGroupGestures = "DisableGroupGestures";
        }
    }
}
