/*
 * Turns one button event from a four-button panel into the action configured for the active panel,
 * reading and writing settings through HouseBaseAccess folders. A panel key that does not start
 * with "0" selects a behaviour from the panel's own ButtonDef text: switch, scene, sound, photo,
 * shutter, shutter2, updown or director. A key starting with "00" maps the button through sceneMap
 * to a per-button folder that has its own ButtonDef. Fields such as colorMode, lightLevel,
 * scriptText, localAddress and isUploading carry state from one event to the next, so the same
 * press can do different things depending on earlier presses. Most branches also set syncTimer's
 * interval. Events that reach the end are logged with their caller and elapsed time, and any
 * exception goes to errorReporter instead of propagating.
 */
using System;
using System.Drawing;
using System.Diagnostics;
using System.Windows.Forms;
using System.IO;
using GlobalCommon = InterfacesAndClasses.GlobalParameters;
using System.Media;
using Google.GData.Photos;
using Google.GData.Client;
using Google.GData.Extensions;
using System.Runtime.CompilerServices;


namespace Interface_RalneTo
{
    public partial class bradeTix_4D : UserControl
    {
        /// <summary>
        /// NoInlining keeps this method as a real stack frame of its own, so new StackFrame(1) in
        /// the log line names the method that raised the event and not one further up the call
        /// chain.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        void HandleSwitchEvent(int buttonIndex, bradeTix_4D.PressKind pressKind, int eventValue)
        {
            // This time is captured before any work, so the logged duration covers every file
            // read, script run and audio call made for this event.
            DateTime startTime = System.DateTime.Now;
            // The try block covers every branch. Any exception, for example from a folder read or
            // a list index, is passed to errorReporter, and the log line at the end is then
            // skipped.
            try
            {
                // These hold HSV values for the photo branch, one triple per colour step. They
                // start at zero because C# needs a variable definitely assigned before it is
                // passed by ref, and ColorToHSV overwrites them.
                double upHue = 0; double upSaturation = 0; double upValue = 0; double downSaturation = 0;
                double downValue = 0; double moreSatHue = 0; double moreSatSaturation = 0; double moreSatValue = 0;
                double downHue = 0; double lessSatValue = 0; double lessSatSaturation = 0; double lessSatHue = 0;
                                    // When FallbackPanel is not blank, each button event restarts
                                    // uploadTimer. Stopping and starting again makes its interval
                                    // count from this press, so the timer only elapses after a
                                    // period with no presses.
                                    if (FallbackPanel.Trim() != "")
                    {
                        uploadTimer.Stop();
                        uploadTimer.Start();
                    }
                    // With no active panel the method returns here, before the log line, so such
                    // events are not logged.
                    if (string.IsNullOrEmpty(actPanel)) return;

                    // ---------- Simple ----------
                    if (actPanel.Substring(0, 1) != "0")
                    {
                        // A key not starting with "0" is a simple panel whose settings sit in the
                        // folder "Simple00" plus the key. For key "12" that is HauseBasePath +
                        // "Simple0012".
                        var panelBase = new InterfacesAndClasses.HouseBaseAccess(houseAccess.HauseBasePath + "Simple00" + actPanel);
                        // ButtonDef is lower-cased and trimmed first, so the case labels below
                        // match whatever the stored letter case or outer padding.
                        var buttonDef = panelBase.ReadText("ButtonDef", "").ToLower().Trim();
                        // A leading "false" is cut off before matching, so a stored "FalseShutter"
                        // is handled as "shutter". A ButtonDef matching no case does nothing and
                        // leaves syncTimer as it was.
                        if (buttonDef.StartsWith("false")) buttonDef = buttonDef.Substring(5);

                        switch (buttonDef)
                        {
                            case "switch":
                            case "light":
                                // Switch and light panels share one handler. The per-button
                                // configuration path is the panel path plus "Adresse" and the
                                // button number, so button 2 gives a path ending in "Adresse2".
                                // ApplyButtonConfig also receives the press kind.
                                ApplyButtonConfig(panelBase.HauseBasePath + "Adresse" + buttonIndex, pressKind);
                                // Each panel type sets its own syncTimer interval. Switch and
                                // light use 10, the shortest in this method. Photo and director
                                // use 100, updown 300, and both shutter types 500.
                                syncTimer.Interval = 10;
                                UpdateDisplay(false);
                                break;
                            case "scene":
                                // Scene actions fire only on a plain Push. Every other press kind
                                // goes straight to the redraw below.
                                if (pressKind == bradeTix_4D.PressKind.Push)
                                {
                                    // Button 3 acts only if the panel has a Sprachlernen entry. It
                                    // first clears the stored CognitiveSpeechRecognized text, then
                                    // runs the SprachlernenEingeschaltet script.
                                    if (buttonIndex == 3 && panelBase.ReadText("Sprachlernen", "").Trim() != "")
                                    {
                                        houseAccess.WriteText("CognitiveSpeechRecognized", "");
                                        proximityScriptRunner.RunScript(panelBase.ReadText("SprachlernenEingeschaltet", ""));
                                        if (panelBase.ReadBooleanText("SprachlernenLoeschenNachVerwendung", "false"))
                                        {
                                            // Deleting the panel folder with recursive true
                                            // removes the panel and everything in it. panelIndex
                                            // goes back to 0, which is the first group of four
                                            // buttons in the "00" mapping below.
                                            Directory.Delete(panelBase.HauseBasePath, true);
                                            panelIndex = 0;
                                        }
                                    }
                                    // Button 4 follows button 3 but uses the keys ending in "2".
                                    // It still reads the same SprachlernenLoeschenNachVerwendung
                                    // flag to decide whether to delete the folder.
                                    if (buttonIndex == 4 && panelBase.ReadText("Sprachlernen2", "").Trim() != "")
                                    {
                                        houseAccess.WriteText("CognitiveSpeechRecognized2", "");
                                        proximityScriptRunner.RunScript(panelBase.ReadText("Sprachlernen2Eingeschaltet", ""));
                                        if (panelBase.ReadBooleanText("SprachlernenLoeschenNachVerwendung", "false"))
                                        {
                                            Directory.Delete(panelBase.HauseBasePath, true);
                                            panelIndex = 0;
                                        }
                                    }
                                    // On a panel with RecordHouseAccess set, button 2 clears
                                    // LastHouseAccessPath. It runs RecordHouseAccessScript only if
                                    // RecordHouseAccessRecorded holds text, and it deletes the
                                    // panel folder in either case.
                                    if (buttonIndex == 2 && panelBase.ReadBooleanText("RecordHouseAccess", "false"))
                                    {
                                        houseAccess.WriteText("LastHouseAccessPath", "");
                                        if (panelBase.ReadText("RecordHouseAccessRecorded", "").Trim() != "")
                                            proximityScriptRunner.RunScript(panelBase.ReadText("RecordHouseAccessScript", ""));
                                        Directory.Delete(panelBase.HauseBasePath, true);
                                        panelIndex = 0;
                                    }
                                }
                                // The scene branch redraws with true after every event, pressed or
                                // not, including after the panel folder has been deleted above.
                                UpdateDisplay(true);
                                break;
                            case "sound":
                                // On sound panels, buttons 1 to 4 map to the Play, Playlist, Radio
                                // and Talk subfolders. These calls run for every press kind,
                                // before the long-press handling below.
                                if (buttonIndex == 1) ApplyButtonConfig(panelBase.HauseBasePath + @"\Play", pressKind);
                                if (buttonIndex == 2) ApplyButtonConfig(panelBase.HauseBasePath + @"\Playlist", pressKind);
                                if (buttonIndex == 3) ApplyButtonConfig(panelBase.HauseBasePath + @"\Radio", pressKind);
                                if (buttonIndex == 4) ApplyButtonConfig(panelBase.HauseBasePath + @"\Talk", pressKind);

                                if (pressKind == bradeTix_4D.PressKind.LongPush)
                                {
                                    if (buttonIndex == 3)
                                    {
                                        // A long push on button 3 resolves the panel's ConnectTo
                                        // setting to an address. Only if that succeeds does
                                        // localAddress take it, so a failed lookup leaves any
                                        // earlier address in place.
                                        var connectAddr = switchConnector.GetIPAddress(panelBase.ReadText("ConnectTo", ""));
                                        if (connectAddr != null)
                                        {
                                            localAddress = connectAddr;
                                            StopCurrentAudio();
                                            if (localAddress != null)
                                            {
                                                // PlayRemoteAudio gets localAddress first and
                                                // switchAddress second, then streaming starts on
                                                // switchAddress. The stored Volume, 0 to 255 with
                                                // default 255, becomes a percentage: 255 gives 100,
                                                // and 128 gives 12800 / 255 = 50 after integer
                                                // division.
                                                switchConnector.Connector.PlayRemoteAudio(localAddress, switchAddress,
                                                    (byte)(panelBase.ReadIntegerText("Volume", 255) * 100 / 255));
                                                switchConnector.Connector.RecordAndStreamAudio(switchAddress);
                                            }
                                        }
                                    }
                                    // A long push on button 2 or 4 stops audio and clears
                                    // localAddress. This also disables the button-3 long-release
                                    // branch, which needs a non-null address.
                                    if (buttonIndex == 2 || buttonIndex == 4)
                                    {
                                        StopCurrentAudio();
                                        localAddress = null;
                                    }
                                }
                                // Releasing a long press on button 3 swaps the roles.
                                // PlayRemoteAudio now gets switchAddress first and localAddress
                                // second, and streaming starts on localAddress, with the same
                                // volume scaling as above.
                                if (pressKind == bradeTix_4D.PressKind.LongRelease && buttonIndex == 3 && localAddress != null)
                                {
                                    StopCurrentAudio();
                                    if (localAddress != null)
                                    {
                                        switchConnector.Connector.PlayRemoteAudio(switchAddress, localAddress,
                                            (byte)(panelBase.ReadIntegerText("Volume", 255) * 100 / 255));
                                        switchConnector.Connector.RecordAndStreamAudio(localAddress);
                                    }
                                }
                                // Every sound event ends with a redraw using false, whatever
                                // button or press kind arrived.
                                UpdateDisplay(false);
                                break;
                            case "photo":
                                // A button 1 push on a photo panel toggles HLService in the shared
                                // Photo1 folder. Any positive value becomes 0, and 0 or less
                                // becomes this panel's Distanz (default 255). Starting from 0,
                                // successive pushes give 255, then 0.
                                if (buttonIndex == 1 && pressKind == bradeTix_4D.PressKind.Push)
                                {
                                    var lightBase = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "Photo1");
                                    int distance = lightBase.ReadIntegerText("HLService", 0);
                                    if (distance > 0) distance = 0;
                                    else distance = panelBase.ReadIntegerText("Distanz", 255);
                                    lightBase.WriteText("HLService", distance.ToString());
                                }
                                // Releasing button 1 always writes 255 to HLService, whatever the
                                // push before it stored. After a push and its release, HLService
                                // therefore reads 255.
                                if (buttonIndex == 1 && pressKind == bradeTix_4D.PressKind.Release)
                                {
                                    var releaseBase = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "Photo1");
                                    int fullValue = 255;
                                    releaseBase.WriteText("HLService", fullValue.ToString());
                                }
                                // A button 2 push picks what buttons 3 and 4 change: 11 is
                                // intensity, 12 is hue and 13 is saturation. While isLocked is set
                                // it cycles 11, 12, 13, back to 11. Otherwise it always resets to
                                // 11.
                                if (buttonIndex == 2 && pressKind == bradeTix_4D.PressKind.Push)
                                {
                                    if (isLocked)
                                    {
                                        if (colorMode == 11) colorMode = 12;
                                        else if (colorMode == 12) colorMode = 13;
                                        else if (colorMode == 13) colorMode = 11;
                                    }
                                    else
                                    {
                                        colorMode = 11;
                                    }
                                }

                                // Button 4 reacts to Push and to PushPushed; PushPushed takes a
                                // bigger step. All reads and writes go to the Photo1 folder.
                                if (buttonIndex == 4)
                                {
                                    if (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed)
                                    {
                                        var increaseBase = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "Photo1");

                                        if (colorMode == 11)
                                        {
                                            // Intensity rises by 5, or by 25 on PushPushed, and is
                                            // capped at 255. For example, 240 plus 25 is 265,
                                            // which is stored as 255. LightStatus is set to ON
                                            // with each step.
                                            int intensityChange = increaseBase.ReadIntegerText("Intensity", 0);
                                            intensityChange += 5;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intensityChange += 20;
                                            if (intensityChange > 255) intensityChange = 255;
                                            increaseBase.WriteText("LightStatus", "ON");
                                            increaseBase.WriteText("Intensity", intensityChange.ToString());
                                        }

                                        if (colorMode == 12)
                                        {
                                            int rrr = increaseBase.ReadIntegerText("R", 0);
                                            int ggg = increaseBase.ReadIntegerText("G", 0);
                                            int bbb = increaseBase.ReadIntegerText("B", 0);
                                            // The stored RGB is converted to HSV so that only the
                                            // hue moves. Value is forced to 1 and saturation is
                                            // raised to at least 0.2, because at zero saturation a
                                            // hue change has no visible effect.
                                            InterfacesAndClasses2.DrawingHelper.ColorToHSV(
                                                Color.FromArgb(255, rrr, ggg, bbb), ref upHue, ref upSaturation, ref upValue);
                                            upValue = 1;
                                            if (upSaturation < 0.2) upSaturation = 0.2;
                                            // Hue goes up 2 degrees, or 10 on PushPushed. Above
                                            // 360 it resets to 0 instead of wrapping, so 355 plus
                                            // 10 becomes 0, not 5.
                                            upHue += 2;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) upHue += 8;
                                            if (upHue > 360) upHue = 0;

                                            increaseBase.WriteText("LightStatus", "ON");
                                            // The new colour is written back as three separate R,
                                            // G and B entries, which the next step reads again.
                                            var colPush = InterfacesAndClasses2.DrawingHelper.ColorFromHSV(upHue, upSaturation, upValue);
                                            increaseBase.WriteText("R", colPush.R.ToString());
                                            increaseBase.WriteText("G", colPush.G.ToString());
                                            increaseBase.WriteText("B", colPush.B.ToString());
                                        }
                                        else if (colorMode == 13)
                                        {
                                            int rrr2 = increaseBase.ReadIntegerText("R", 0);
                                            int ggg2 = increaseBase.ReadIntegerText("G", 0);
                                            int bbb2 = increaseBase.ReadIntegerText("B", 0);
                                            // In mode 13, button 4 lowers saturation by 0.05, or
                                            // by 0.10 on PushPushed, with a floor of 0.01. For
                                            // example, 0.08 minus 0.10 is -0.02, stored as 0.01.
                                            // Hue is kept and value is forced to 1.
                                            InterfacesAndClasses2.DrawingHelper.ColorToHSV(
                                                Color.FromArgb(255, rrr2, ggg2, bbb2),
                                                ref lessSatHue, ref lessSatSaturation, ref lessSatValue);
                                            lessSatValue = 1;
                                            lessSatSaturation -= 0.05;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) lessSatSaturation -= 0.05;
                                            if (lessSatSaturation < 0.01) lessSatSaturation = 0.01;
                                            increaseBase.WriteText("LightStatus", "ON");
                                            var colPush2 = InterfacesAndClasses2.DrawingHelper.ColorFromHSV(lessSatHue, lessSatSaturation, lessSatValue);
                                            increaseBase.WriteText("R", colPush2.R.ToString());
                                            increaseBase.WriteText("G", colPush2.G.ToString());
                                            increaseBase.WriteText("B", colPush2.B.ToString());
                                        }
                                    }
                                }

                                // Button 3 does the opposite of button 4 in each mode, reading and
                                // writing the same Photo1 entries.
                                if (buttonIndex == 3)
                                {
                                    if (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed)
                                    {
                                        var decreaseBase = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "Photo1");
                                        if (colorMode == 11)
                                        {
                                            // Intensity falls by 5, or by 25 on PushPushed, with a
                                            // floor of 0. For example, 12 minus 25 is -13, which
                                            // is stored as 0.
                                            int intensityDown = decreaseBase.ReadIntegerText("Intensity", 0);
                                            intensityDown -= 5;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intensityDown -= 20;
                                            if (intensityDown < 0) intensityDown = 0;
                                            decreaseBase.WriteText("LightStatus", "ON");
                                            decreaseBase.WriteText("Intensity", intensityDown.ToString());
                                        }
                                        if (colorMode == 12)
                                        {
                                            int rrr3 = decreaseBase.ReadIntegerText("R", 0);
                                            int ggg3 = decreaseBase.ReadIntegerText("G", 0);
                                            int bbb3 = decreaseBase.ReadIntegerText("B", 0);
                                            // Hue falls by 2, or by 10 on PushPushed. A negative
                                            // result wraps by adding 360, so 3 minus 10 is -7,
                                            // which becomes 353. Saturation gets the same 0.2
                                            // floor as on button 4.
                                            InterfacesAndClasses2.DrawingHelper.ColorToHSV(
                                                Color.FromArgb(255, rrr3, ggg3, bbb3), ref downHue, ref downSaturation, ref downValue);
                                            downValue = 1;
                                            if (downSaturation < 0.2) downSaturation = 0.2;
                                            downHue -= 2;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) downHue -= 8;
                                            if (downHue < 0) downHue += 360;
                                            var colDown = InterfacesAndClasses2.DrawingHelper.ColorFromHSV(downHue, downSaturation, downValue);
                                            decreaseBase.WriteText("R", colDown.R.ToString());
                                            decreaseBase.WriteText("G", colDown.G.ToString());
                                            decreaseBase.WriteText("B", colDown.B.ToString());
                                        }
                                        if (colorMode == 13)
                                        {
                                            int rrr4 = decreaseBase.ReadIntegerText("R", 0);
                                            int ggg4 = decreaseBase.ReadIntegerText("G", 0);
                                            int bbb4 = decreaseBase.ReadIntegerText("B", 0);
                                            // Saturation rises by 0.05, or by 0.10 on PushPushed,
                                            // capped at 1. In mode 13, buttons 3 and 4 therefore
                                            // move saturation in opposite directions.
                                            InterfacesAndClasses2.DrawingHelper.ColorToHSV(
                                                Color.FromArgb(255, rrr4, ggg4, bbb4),
                                                ref moreSatHue, ref moreSatSaturation, ref moreSatValue);
                                            moreSatValue = 1;
                                            moreSatSaturation += 0.05;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) moreSatSaturation += 0.05;
                                            if (moreSatSaturation > 1) moreSatSaturation = 1;
                                            var colMoreSat = InterfacesAndClasses2.DrawingHelper.ColorFromHSV(moreSatHue, moreSatSaturation, moreSatValue);
                                            decreaseBase.WriteText("R", colMoreSat.R.ToString());
                                            decreaseBase.WriteText("G", colMoreSat.G.ToString());
                                            decreaseBase.WriteText("B", colMoreSat.B.ToString());
                                        }
                                    }
                                }

                                // Every photo event sets the interval to 100, whichever button or
                                // press kind arrived.
                                syncTimer.Interval = 100;
                                break;

                            // ---------- Shutter ----------
                            case "shutter":
                                // On a shutter panel, a button 1 Push starts ShutterUpStop for the
                                // panel's GroupList, and Release sets the slat position to
                                // LamellePos (default 128). SetShutterGroup runs for every press
                                // kind, with key "Shutter1" and the shutter1 folder.
                                if (buttonIndex == 1)
                                {
                                    var shutterUp = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "shutter1");
                                    if (pressKind == bradeTix_4D.PressKind.Push)
                                        proximityScriptRunner.ShutterUpStop(panelBase.ReadText("GroupList", ""), "", panelBase.ReadBooleanText("WithMute", "false"));
                                    if (pressKind == bradeTix_4D.PressKind.Release)
                                        proximityScriptRunner.SetShutterLamPos(panelBase.ReadText("GroupList", ""), panelBase.ReadIntegerText("LamellePos", 128));
                                    SetShutterGroup("Shutter1", panelBase, shutterUp, proximityScriptRunner);
                                }
                                // Button 3 is the downward counterpart of button 1. Its Release
                                // default for LamellePos is 0, and SetShutterGroup gets key
                                // "Shutter3" with the shutter2 folder.
                                if (buttonIndex == 3)
                                {
                                    var shutterDown = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "shutter2");
                                    if (pressKind == bradeTix_4D.PressKind.Push)
                                        proximityScriptRunner.ShutterDownStop(panelBase.ReadText("GroupList", ""), "", panelBase.ReadBooleanText("WithMute", "false"));
                                    if (pressKind == bradeTix_4D.PressKind.Release)
                                        proximityScriptRunner.SetShutterLamPos(panelBase.ReadText("GroupList", ""), panelBase.ReadIntegerText("LamellePos", 0));
                                    SetShutterGroup("Shutter3", panelBase, shutterDown, proximityScriptRunner);
                                }
                                // Button 2 acts only on Push. It moves the group to
                                // PositionLowValue (default 128) with LamellePos (default 128),
                                // then calls SetShutterGroup with key "Shutter2" and the shutter3
                                // folder.
                                if (buttonIndex == 2)
                                {
                                    var shutterLow = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "shutter3");
                                    if (pressKind == bradeTix_4D.PressKind.Push)
                                    {
                                        proximityScriptRunner.SetShutterValue(panelBase.ReadText("GroupList", ""),
                                            panelBase.ReadIntegerText("PositionLowValue", 128),
                                            panelBase.ReadIntegerText("LamellePos", 128));

                                        SetShutterGroup("Shutter2", panelBase, shutterLow, proximityScriptRunner);
                                    }
                                }
                                // Button 4 also acts only on Push. It moves the group to
                                // PositionHighValue (default 0) with LamellePos (default 50), then
                                // calls SetShutterGroup with key "Shutter4".
                                if (buttonIndex == 4)
                                {
                                    var shutterHigh = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "shutter4");
                                    if (pressKind == bradeTix_4D.PressKind.Push)
                                    {
                                        proximityScriptRunner.SetShutterValue(panelBase.ReadText("GroupList", ""),
                                            panelBase.ReadIntegerText("PositionHighValue", 0),
                                            panelBase.ReadIntegerText("LamellePos", 50));

                                        SetShutterGroup("Shutter4", panelBase, shutterHigh, proximityScriptRunner);
                                    }
                                }
                                // Shutter panels use the longest interval in this method, 500.
                                syncTimer.Interval = 500;
                                break;

                            // ---------- Shutter2 ----------
                            case "shutter2":
                                // On shutter2 panels, buttons 1 and 3 form one up/down pair and
                                // buttons 2 and 4 another. Each pair follows the Push and Release
                                // pattern of shutter buttons 1 and 3, with the same GroupList but
                                // separate SetShutterGroup keys.
                                if (buttonIndex == 1)
                                {
                                    var groupUp1 = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "shutter1");
                                    if (pressKind == bradeTix_4D.PressKind.Push)
                                        proximityScriptRunner.ShutterUpStop(panelBase.ReadText("GroupList", ""), "", panelBase.ReadBooleanText("WithMute", "false"));
                                    if (pressKind == bradeTix_4D.PressKind.Release)
                                        proximityScriptRunner.SetShutterLamPos(panelBase.ReadText("GroupList", ""), panelBase.ReadIntegerText("LamellePos", 128));
                                    SetShutterGroup("Shutter5", panelBase, groupUp1, proximityScriptRunner);
                                }
                                if (buttonIndex == 3)
                                {
                                    var groupDown1 = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "shutter2");
                                    if (pressKind == bradeTix_4D.PressKind.Push)
                                        proximityScriptRunner.ShutterDownStop(panelBase.ReadText("GroupList", ""), "", panelBase.ReadBooleanText("WithMute", "false"));
                                    if (pressKind == bradeTix_4D.PressKind.Release)
                                        proximityScriptRunner.SetShutterLamPos(panelBase.ReadText("GroupList", ""), panelBase.ReadIntegerText("LamellePos", 0));
                                    SetShutterGroup("Shutter3", panelBase, groupDown1, proximityScriptRunner);
                                }
                                if (buttonIndex == 2)
                                {
                                    var groupUp2 = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "shutter3");
                                    if (pressKind == bradeTix_4D.PressKind.Push)
                                        proximityScriptRunner.ShutterUpStop(panelBase.ReadText("GroupList", ""), "", panelBase.ReadBooleanText("WithMute", "false"));
                                    if (pressKind == bradeTix_4D.PressKind.Release)
                                        proximityScriptRunner.SetShutterLamPos(panelBase.ReadText("GroupList", ""), panelBase.ReadIntegerText("LamellePos", 128));
                                    SetShutterGroup("Shutter7", panelBase, groupUp2, proximityScriptRunner);
                                }
                                if (buttonIndex == 4)
                                {
                                    var groupDown2 = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "shutter4");
                                    if (pressKind == bradeTix_4D.PressKind.Push)
                                        proximityScriptRunner.ShutterDownStop(panelBase.ReadText("GroupList", ""), "", panelBase.ReadBooleanText("WithMute", "false"));
                                    if (pressKind == bradeTix_4D.PressKind.Release)
                                        proximityScriptRunner.SetShutterLamPos(panelBase.ReadText("GroupList", ""), panelBase.ReadIntegerText("LamellePos", 0));
                                    SetShutterGroup("Shutter8", panelBase, groupDown2, proximityScriptRunner);
                                }
                                syncTimer.Interval = 500;
                                break;

                            // ---------- Up/Down/Stop ----------
                            case "updown":
                                // All updown state lives in the shutter5 folder. The panel folder
                                // supplies the scripts and the PositionLowValue text.
                                var shutter5 = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "shutter5");
                                // A button 1 push runs Script3GroupUp directly when shutter5 has
                                // no GroupList. Otherwise the script is wrapped as a group call:
                                // script "S" with group "G" runs
                                // ScsGroup.SendValueDevice("S","G",1);.
                                if (buttonIndex == 1 && pressKind == bradeTix_4D.PressKind.Push)
                                {
                                    if (shutter5.ReadText("GroupList", "").ToUpper().Trim() == "")
                                        keyScriptRunner.RunScript(panelBase.ReadText("Script3GroupUp", ""));
                                    else
                                        keyScriptRunner.RunScript("ScsGroup.SendValueDevice(\"" + panelBase.ReadText("Script3GroupUp", "") + "\",\"" + shutter5.ReadText("GroupList", "") + "\",1);");
                                }

                                // If no script is pending, a button 2 push advances lightLevel
                                // through 0 to 7, and 7 wraps to 0. If a script is pending, the
                                // push runs it, saves it as Script8, and resets both scriptText
                                // and lightLevel.
                                if (buttonIndex == 2 && pressKind == bradeTix_4D.PressKind.Push)
                                {
                                    if (scriptText == "")
                                    {
                                        lightLevel++;
                                        if (lightLevel > 7) lightLevel = 0;
                                    }
                                    else
                                    {
                                        keyScriptRunner.RunScript(scriptText);
                                        panelBase.WriteText("Script8", scriptText);
                                        scriptText = "";
                                        lightLevel = 0;
                                    }
                                }

                                // Releasing button 2 resets lightLevel to 0 if no script is
                                // pending, and otherwise drops the pending script. So a push from
                                // level 0 to 1 followed by its release ends at level 0.
                                if (buttonIndex == 2 && pressKind == bradeTix_4D.PressKind.Release)
                                {
                                    if (scriptText == "")
                                        lightLevel = 0;
                                    else
                                        scriptText = "";
                                }

                                // lightLevel decides what buttons 3 and 4 do. This switch runs on
                                // every updown event, including a button-2 event that has just
                                // changed lightLevel.
                                switch (lightLevel)
                                {
                                    case 0:
                                        // At level 0, Value1 steps by 1, or by 6 on PushPushed (1
                                        // plus 5), and stays within 0 to 255. Button 4 raises it
                                        // and button 3 lowers it.
                                        int intVal1 = shutter5.ReadIntegerText("Value1", 0);
                                        if (buttonIndex == 4 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            intVal1 += 1;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intVal1 += 5;
                                            if (intVal1 > 255) intVal1 = 255;
                                            shutter5.WriteText("Value1", intVal1.ToString());
                                        }
                                        if (buttonIndex == 3 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            intVal1 -= 1;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intVal1 -= 5;
                                            if (intVal1 < 0) intVal1 = 0;
                                            shutter5.WriteText("Value1", intVal1.ToString());
                                        }
                                        break;

                                    case 5:
                                        // At level 5 the same steps apply to Value2, within -127
                                        // to 127. For example, -125 minus 6 is -131, which is
                                        // stored as -127. intVal1 is reused from level 0.
                                        intVal1 = shutter5.ReadIntegerText("Value2", 0);
                                        if (buttonIndex == 4 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            intVal1 += 1;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intVal1 += 5;
                                            if (intVal1 > 127) intVal1 = 127;
                                            shutter5.WriteText("Value2", intVal1.ToString());
                                        }
                                        if (buttonIndex == 3 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            intVal1 -= 1;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intVal1 -= 5;
                                            if (intVal1 < -127) intVal1 = -127;
                                            shutter5.WriteText("Value2", intVal1.ToString());
                                        }
                                        break;

                                    case 6:
                                        // Level 6 handles Value3 in the same way, with the same
                                        // -127 to 127 limits.
                                        intVal1 = shutter5.ReadIntegerText("Value3", 0);
                                        if (buttonIndex == 4 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            intVal1 += 1;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intVal1 += 5;
                                            if (intVal1 > 127) intVal1 = 127;
                                            shutter5.WriteText("Value3", intVal1.ToString());
                                        }
                                        if (buttonIndex == 3 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            intVal1 -= 1;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intVal1 -= 5;
                                            if (intVal1 < -127) intVal1 = -127;
                                            shutter5.WriteText("Value3", intVal1.ToString());
                                        }
                                        break;

                                    case 7:
                                        // Level 7 handles IntValue in the same way, with the same
                                        // -127 to 127 limits.
                                        intVal1 = shutter5.ReadIntegerText("IntValue", 0);
                                        if (buttonIndex == 4 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            intVal1 += 1;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intVal1 += 5;
                                            if (intVal1 > 127) intVal1 = 127;
                                            shutter5.WriteText("IntValue", intVal1.ToString());
                                        }
                                        if (buttonIndex == 3 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            intVal1 -= 1;
                                            if (pressKind == bradeTix_4D.PressKind.PushPushed) intVal1 -= 5;
                                            if (intVal1 < -127) intVal1 = -127;
                                            shutter5.WriteText("IntValue", intVal1.ToString());
                                        }
                                        break;

                                    case 1:
                                        // Levels 1 to 4 change no stored value. Each moves an
                                        // index through a list and builds a pending call in
                                        // scriptText, which the next button 2 push runs. The index
                                        // wraps at both ends: with 3 entries, stepping up from 2
                                        // gives 0, and stepping down from 0 gives 2.
                                        if (buttonIndex == 4 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            motionLevel++;
                                            if (motionLevel > this.keyReleaseLog.Count - 1) motionLevel = 0;
                                            // Upward steps take the quoted first argument from the
                                            // panel's PositionLowValue; downward steps take it
                                            // from shutter5's PositionHighValue. For example, "L"
                                            // and list entry 40 give  ScsSetUVA("L",40);.
                                            scriptText = " ScsSetUVA(\"" + panelBase.ReadText("PositionLowValue", "")
                                                + "\"," + this.keyReleaseLog[motionLevel] + ");";
                                            UpdateDisplay(false);
                                        }
                                        if (buttonIndex == 3 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            motionLevel--;
                                            if (motionLevel < 0) motionLevel = this.keyReleaseLog.Count - 1;
                                            scriptText = " ScsSetUVA(\"" + shutter5.ReadText("PositionHighValue", "")
                                                + "\"," + this.keyReleaseLog[motionLevel] + ");";
                                            UpdateDisplay(false);
                                        }
                                        break;

                                    case 2:
                                        if (buttonIndex == 4 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            // Level 2 moves proximityLevel through houseFolders
                                            // and builds a ScsSetColorTemp call, with the same
                                            // wrapping and argument sources as level 1.
                                            proximityLevel++;
                                            if (proximityLevel > this.houseFolders.Count - 1) proximityLevel = 0;
                                            scriptText = " ScsSetColorTemp(\"" + panelBase.ReadText("PositionLowValue", "")
                                                + "\"," + this.houseFolders[proximityLevel] + ");";
                                            UpdateDisplay(false);
                                        }
                                        if (buttonIndex == 3 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            proximityLevel--;
                                            if (proximityLevel < 0) proximityLevel = this.houseFolders.Count - 1;
                                            scriptText = " ScsSetColorTemp(\"" + shutter5.ReadText("PositionHighValue", "")
                                                + "\"," + this.houseFolders[proximityLevel] + ");";
                                            UpdateDisplay(false);
                                        }
                                        break;

                                    case 3:
                                        if (buttonIndex == 4 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            // Level 3 moves keyCode through fileNames and builds a
                                            // ScsSetHamburg call, with the same wrapping and
                                            // argument sources as level 1.
                                            keyCode++;
                                            if (keyCode > this.fileNames.Count - 1) keyCode = 0;
                                            scriptText = " ScsSetHamburg(\"" + panelBase.ReadText("PositionLowValue", "")
                                                + "\"," + this.fileNames[keyCode] + ");";
                                            UpdateDisplay(false);
                                        }
                                        if (buttonIndex == 3 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            keyCode--;
                                            if (keyCode < 0) keyCode = this.fileNames.Count - 1;
                                            scriptText = " ScsSetHamburg(\"" + shutter5.ReadText("PositionHighValue", "")
                                                + "\"," + this.fileNames[keyCode] + ");";
                                            UpdateDisplay(false);
                                        }
                                        break;

                                    case 4:
                                        if (buttonIndex == 4 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            // Level 4 moves i2cValue through lightLog and builds a
                                            // ScsSetNewYork call, with the same wrapping and
                                            // argument sources as level 1.
                                            i2cValue++;
                                            if (i2cValue > this.lightLog.Count - 1) i2cValue = 0;
                                            scriptText = " ScsSetNewYork(\"" + panelBase.ReadText("PositionLowValue", "")
                                                + "\"," + this.lightLog[i2cValue] + ");";
                                            UpdateDisplay(false);
                                        }
                                        if (buttonIndex == 3 && (pressKind == bradeTix_4D.PressKind.Push || pressKind == bradeTix_4D.PressKind.PushPushed))
                                        {
                                            i2cValue--;
                                            if (i2cValue < 0) i2cValue = this.lightLog.Count - 1;
                                            scriptText = " ScsSetNewYork(\"" + shutter5.ReadText("PositionHighValue", "")
                                                + "\"," + this.lightLog[i2cValue] + ");";
                                            UpdateDisplay(false);
                                        }
                                        break;
                                }

                                // Updown events set the interval to 300, whichever level or button
                                // was handled.
                                syncTimer.Interval = 300;
                                break;

                            // ---------- Director ----------
                            case "director":
                                // A long press on button 2 sets retryCount to 1, and the matching
                                // long release sets it back to 0.
                                if (buttonIndex == 2)
                                {
                                    if (pressKind == bradeTix_4D.PressKind.LongPush) retryCount = 1;
                                    if (pressKind == bradeTix_4D.PressKind.LongRelease) retryCount = 0;
                                }

                                // Buttons 3 and 4 step the Value stored in the folder "Adresse"
                                // plus the panel's Adresse setting. Button 4 steps up and button 3
                                // steps down.
                                if (buttonIndex == 3 || buttonIndex == 4)
                                {
                                    InterfacesAndClasses.HouseBaseAccess dir = null;
                                    if (Directory.Exists(GlobalCommon.HousBaseRoot + "Adresse" + panelBase.ReadText("Adresse", "")))
                                        dir = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "Adresse" + panelBase.ReadText("Adresse", ""));

                                    // Push steps by LastMoveMinValue (default 0) and PushPushed by
                                    // LastMoveMaxValue (default 1). For example, with min 1, max 5
                                    // and Value 10, a button 4 Push gives 11 and a button 3
                                    // PushPushed gives 5.
                                    float lowStep = dir.ReadFloatText("LastMoveMinValue", 0);
                                    float highStep = dir.ReadFloatText("LastMoveMaxValue", 1);
                                    float value = dir.ReadFloatText("Value", 0);

                                    if (buttonIndex == 3)
                                    {
                                        // Button 3 reuses the same sums by negating both steps, so
                                        // its steps have the same size as button 4's but the
                                        // opposite sign.
                                        lowStep = -lowStep;
                                        highStep = -highStep;
                                    }

                                    if (pressKind == bradeTix_4D.PressKind.Push) value += lowStep;
                                    if (pressKind == bradeTix_4D.PressKind.PushPushed) value += highStep;

                                    // Limits are applied and Value is written back only for Push
                                    // and PushPushed. Long presses and releases on buttons 3 and 4
                                    // leave the stored Value unchanged.
                                    if (pressKind == bradeTix_4D.PressKind.PushPushed || pressKind == bradeTix_4D.PressKind.Push)
                                    {
                                        // Value is first capped by MaxValue and UnlimitedMax, then
                                        // raised to MinValue and UnlimitedMin. Because the lower
                                        // limits come last, a lower limit wins when it conflicts
                                        // with an upper one.
                                        if (value > dir.ReadFloatText("MaxValue", 100000000)) value = dir.ReadFloatText("MaxValue", 100000000);
                                        if (value > dir.ReadFloatText("UnlimitedMax", -100000000)) value = dir.ReadFloatText("UnlimitedMax", -100000000);
                                        if (value < dir.ReadFloatText("MinValue", 100000000)) value = dir.ReadFloatText("MinValue", 100000000);
                                        if (value < dir.ReadFloatText("UnlimitedMin", -100000000)) value = dir.ReadFloatText("UnlimitedMin", -100000000);

                                        dir.WriteText("Value", value.ToString());
                                    }
                                }

                                // A button 1 push cycles sensorCount through baseFolders, wrapping
                                // to 0 past the last entry, and applies that entry as the director
                                // preset. The Count check skips this when the list is empty.
                                if (buttonIndex == 1 && pressKind == bradeTix_4D.PressKind.Push && baseFolders.Count > 0)
                                {
                                    sensorCount++;
                                    if (sensorCount > baseFolders.Count - 1) sensorCount = 0;
                                    proximityScriptRunner.SetDirectorPreset(baseFolders[sensorCount].ToString());
                                }

                                // Director events set the interval to 100, whichever button or
                                // press kind arrived.
                                syncTimer.Interval = 100;
                                break;
                        }
                    }

                    else if (actPanel.Substring(0, 2) == "00")
                    {
                        // On "00" panels each group of four buttons is one page: position =
                        // panelIndex * 4 + buttonIndex - 1. Ceiling changes nothing, because the
                        // product is already whole. Page 2, button 3 gives 10. A position at or
                        // beyond sceneMap's Count does nothing.
                        int position = (int)(Math.Ceiling((decimal)panelIndex * 4) + buttonIndex - 1);
                        if (sceneMap.Count > position)
                        {
                            // The map's value at that position names the button's folder under
                            // HauseBasePath, and that folder holds its ButtonDef, ScriptName and
                            // addresses.
                            var buttonBase = new InterfacesAndClasses.HouseBaseAccess(houseAccess.HauseBasePath + (string)sceneMap.GetValueList()[position]);
                            var stageDef = buttonBase.ReadText("ButtonDef", "").ToLower();
                            // Here ButtonDef is lower-cased but not trimmed, and a leading "true"
                            // is cut off, so "TrueSwitch" is handled as "switch".
                            if (stageDef.StartsWith("true")) stageDef = stageDef.Substring(4);

                            switch (stageDef)
                            {
                                case "switch":
                                    // A switch button toggles the relay at Address on Push, but
                                    // only when ScriptName is set. The interval is changed only
                                    // when the toggle happens.
                                    if (buttonBase.ReadText("ScriptName", "").Trim() != "" && pressKind == bradeTix_4D.PressKind.Push)
                                    {
                                        keyScriptRunner.ToggleRelais(buttonBase.ReadText("Address", ""));
                                        syncTimer.Interval = 100;
                                    }
                                    break;

                                case "director":
                                    // A director button dims the device at Address. It reads the
                                    // current level from the folder "Adresse" plus the trimmed
                                    // ScriptName, and does nothing if ScriptName is blank.
                                    if (buttonBase.ReadText("ScriptName", "").Trim() != "")
                                    {
                                        var dir2 = new InterfacesAndClasses.HouseBaseAccess(GlobalCommon.HousBaseRoot + "Adresse" + buttonBase.ReadText("ScriptName", "").Trim());
                                        // isUploading sets the dimming direction. At LongPush, a
                                        // Value under 10 sets it false, above 250 sets it true,
                                        // and anything between keeps it; LongRelease always
                                        // inverts it. So at Value 5 a hold raises the level, and
                                        // after release a hold starting between 10 and 250 lowers
                                        // it.
                                        if (pressKind == bradeTix_4D.PressKind.LongPush)
                                        {
                                            if (dir2.ReadIntegerText("Value", 0) < 10) isUploading = false;
                                            if (dir2.ReadIntegerText("Value", 0) > 250) isUploading = true;
                                        }
                                        if (pressKind == bradeTix_4D.PressKind.LongRelease) isUploading = !isUploading;

                                        if (pressKind == bradeTix_4D.PressKind.Push)
                                        {
                                            // A short push toggles the dimmer at Address with a
                                            // level argument of 250.
                                            keyScriptRunner.ToggleDimmerX(buttonBase.ReadText("Address", ""), 250);
                                            syncTimer.Interval = 100;
                                        }

                                        // Each PushPushed sets the dimmer 5 steps from the stored
                                        // Value: down, not below 0, when isUploading is true;
                                        // otherwise up, not above 255. For example, 253 plus 5 is
                                        // sent as 255.
                                        if (pressKind == bradeTix_4D.PressKind.PushPushed)
                                        {
                                            if (isUploading)
                                                keyScriptRunner.SetDimmerValue(
                                                    buttonBase.ReadText("Address", ""),
                                                    Math.Max(dir2.ReadIntegerText("Value", 0) - 5, 0), 255);
                                            else
                                                keyScriptRunner.SetDimmerValue(
                                                    buttonBase.ReadText("Address", ""),
                                                    Math.Min(dir2.ReadIntegerText("Value", 0) + 5, 255), 255);

                                            syncTimer.Interval = 300;
                                        }
                                    }
                                    break;

                                case "shutter":
                                    // A shutter button on Push passes Address and Address2 to
                                    // ShutterTriState, but only when Address is not blank.
                                    if (buttonBase.ReadText("Address", "").Trim() != "" && pressKind == bradeTix_4D.PressKind.Push)
                                    {
                                        keyScriptRunner.ShutterTriState(
                                            buttonBase.ReadText("Address", ""),
                                            buttonBase.ReadText("Address2", ""));
                                        syncTimer.Interval = 100;
                                    }
                                    break;
                            }
                        }
                    }

                    // The log line joins the entry name, the calling method from the stack frame,
                    // the elapsed milliseconds, the button, the press kind and eventValue. In this
                    // method eventValue is used only here.
                    object[] logParts = { houseAccess.EntryName, " HandleSwitchEvent() ",
                        new StackFrame(1).GetMethod(), " : ",
                        System.DateTime.Now.Subtract(startTime).TotalMilliseconds.ToString(),
                        " => ", buttonIndex, " -> ", pressKind, " -> ", eventValue };
                    AppendLog(string.Concat(logParts));
            }
            catch (Exception ex)
            {
                // Exceptions end here, tagged "bradeTix_4D_HandleSwitchEvent" with their full text
                // and source, so a failing event never reaches the caller and writes no log line.
                errorReporter.RaiseError("bradeTix_4D_HandleSwitchEvent", 0, ex.ToString(), ex.Source);
            }
        }
    }
}
