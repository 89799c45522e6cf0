/*
 * Handles four position keys and the proximity, motion, light and two-input sensors, turning them
 * into switch commands, track changes and script lines. A key pressed alone starts its repeat
 * timer, whose ticks count up in the key's button text; on release that count becomes an off, low
 * or high command. Pressing the paired key while it is held changes track instead. Sensor events
 * read a script line from a .hos file under ExternalScripts and hand it to proximityScriptRunner.
 * PlayAudioQueue loops endlessly, streaming queued wave or text files to the switch.
 */
using System;
using System.IO;
using System.Threading;
using System.Windows.Forms;
using BradeTix;
using InterfacesAndClasses;
using System.Runtime.InteropServices;
using System.Speech.Synthesis;
using System.Speech.AudioFormat;
using System.Net;

using HouseBaseData;


namespace Interface_RalneTo
{
    public partial class bradeTix_4D : UserControl
    {

/// <summary>
/// While neither isConnected nor isPlaying is set, a press sets the key's held flag. If the paired
/// key is already held, that key's repeat timer stops and the track changes. Otherwise the button
/// shows "&amp;", BeginDown is sent for the key's number and its repeat timer starts. UpperLeft
/// pairs with LowerLeft, and UpperRight pairs with LowerRight. Returns false after reporting an
/// exception.
/// </summary>
public bool KeyPressedEvent(object sender, KeyStateChangedEventArgs e)
{
try{
powerLed.LEDValue = true;
if((isConnected == false) && (isPlaying == false))
{
 // The four held flags are copied into these fields before this press changes them, so the fields
 // hold the state from before the event.
 isI2CActive = isKeyHeld;
 isBlinking = isProximityActive;
 isSyncing = isMotionActive;
 isUploadEnabled = isLightActive;
// UpperLeft is switch 1 and drives rightButton and keyTimer; its partner LowerLeft is tracked by
// isLightActive.
if (e.KeyId == ePositionId.UpperLeft)
{
isKeyHeld = true;
if(isLightActive == true)
{
// LowerLeft was held first, so its pending repeat is cancelled and the pair acts as a track step,
// not two switch presses.
position3Timer.Stop();
PreviousTrack();
}
else
{
// "&" is not a number, so the first repeat tick parses it as 0 and shows 1, and a release before
// any tick also reads 0.
rightButton.Text="&";
HandleSwitchEvent(1, PressKind.BeginDown,0);
// The first repeat waits pressDelayMs; the tick handler then switches later repeats to
// holdDelayMs.
keyTimer.Interval = pressDelayMs;
keyTimer.Start();
}
}
if (e.KeyId == ePositionId.UpperRight)
{
isProximityActive = true;
if(isMotionActive == true)
{
lightTimer.Stop();
// UpperRight pressed after LowerRight steps backward when autoPlayCheck is checked, forward
// otherwise; the reverse order always steps forward.
if(autoPlayCheck.Checked == true)
{
PreviousTrack();
}
else
{
NextTrack();
}
}
else
{
upButton.Text="&";
HandleSwitchEvent(2, PressKind.BeginDown,0); 
proximityTimer.Interval = pressDelayMs;
proximityTimer.Start();
}
}
if (e.KeyId == ePositionId.LowerLeft)
{
isLightActive = true;
if(isKeyHeld == true)
{
keyTimer.Stop();
// LowerLeft pressed after UpperLeft steps forward when autoPlayCheck is checked, backward
// otherwise; the reverse order always steps backward.
if(autoPlayCheck.Checked == true)
{
NextTrack();
}
else
{
PreviousTrack();
}
}
else
{
leftButton.Text="&";
HandleSwitchEvent(3, PressKind.BeginDown,0); 
position3Timer.Interval = pressDelayMs;
position3Timer.Start();
}
}
if (e.KeyId == ePositionId.LowerRight)
{
isMotionActive = true;
if(isProximityActive == true)
{
proximityTimer.Stop();
NextTrack();
}
else
{
downButton.Text="&";
HandleSwitchEvent(4, PressKind.BeginDown,0); 
lightTimer.Interval = pressDelayMs;
lightTimer.Start();
}
}
// Each handled press adds one "*", and KeyReleasedEvent clears the label, so the stars count
// presses since the last release.
statusLabel.Text = statusLabel.Text+"*";
}else
{
ResumeAfterDelay();
}
powerLed.LEDValue = false;
return true;
}catch(Exception ex){
errorReporter.RaiseError("KeyPressedEvent", 0, ex.ToString(), ex.Source);
return false;
}
}



/// <summary>
/// A release stops the key's repeat timer. If the key was held without its partner, ToEnd is sent,
/// then exactly one of CommandOff (count below 1), CommandToLow (1 to 9) or CommandToHigh (10 or
/// more). For example, a key held through 12 ticks shows "12", so both commands get 12 and the text
/// becomes "00:". Releases are handled even while isConnected is set.
/// </summary>
public bool KeyReleasedEvent(object sender, KeyStateChangedEventArgs e)
{
try{
powerLed.LEDValue = true;
 isI2CActive = isKeyHeld;
 isBlinking = isProximityActive;
 isSyncing = isMotionActive;
 isUploadEnabled = isLightActive;
if (e.KeyId == ePositionId.UpperLeft)
{
keyTimer.Stop();
if((isKeyHeld == true) && (isLightActive == false))
{
int pTemp = 0;
// TryParse leaves 0 for "&" or an earlier "00:" label, so a release without repeat ticks ends as
// CommandOff.
int.TryParse(rightButton.Text, out pTemp);
HandleSwitchEvent(1, PressKind.ToEnd, pTemp);
if(pTemp < 1)
{
rightButton.Text="00:00";
HandleSwitchEvent(1, PressKind.CommandOff, pTemp); 
}
if((pTemp >= 1) && (pTemp < 10))
{
rightButton.Text="00:0";
HandleSwitchEvent(1, PressKind.CommandToLow, pTemp); 
}
if(pTemp >= 10)
{
rightButton.Text="00:";
HandleSwitchEvent(1, PressKind.CommandToHigh, pTemp); 
}
}
// Both flags of the pair are cleared, so after a pair gesture the partner's release sends no
// command.
isKeyHeld = false;
isLightActive = false;
}
if (e.KeyId == ePositionId.UpperRight)
{
proximityTimer.Stop();
if((isProximityActive == true) && (isMotionActive == false))
{
int pTemp = 0;
int.TryParse(upButton.Text, out pTemp);
HandleSwitchEvent(2, PressKind.ToEnd, pTemp);
if(pTemp < 1)
{
upButton.Text="00:00";
HandleSwitchEvent(2, PressKind.CommandOff, pTemp); 
}
if((pTemp >= 1) && (pTemp < 10))
{
upButton.Text="00:0";
HandleSwitchEvent(2, PressKind.CommandToLow, pTemp); 
}
if(pTemp >= 10)
{
upButton.Text="00:";
HandleSwitchEvent(2, PressKind.CommandToHigh, pTemp); 
}

}
isProximityActive = false;
isMotionActive = false;
}
if (e.KeyId == ePositionId.LowerLeft)
{
position3Timer.Stop();
if((isLightActive == true) && (isKeyHeld == false))
{
int pTemp = 0;
int.TryParse(leftButton.Text, out pTemp);
HandleSwitchEvent(3, PressKind.ToEnd, pTemp);
if(pTemp < 1)
{
leftButton.Text="00:00";
HandleSwitchEvent(3, PressKind.CommandOff, pTemp); 
}
if((pTemp >= 1) && (pTemp < 10))
{
leftButton.Text="00:0";
HandleSwitchEvent(3, PressKind.CommandToLow, pTemp); 
}
if(pTemp >= 10)
{
leftButton.Text="00:";
HandleSwitchEvent(3, PressKind.CommandToHigh, pTemp); 
}
}
isLightActive = false;
isKeyHeld = false;
}
if (e.KeyId == ePositionId.LowerRight)
{
lightTimer.Stop();
if((isMotionActive == true) && (isProximityActive == false))
{
int pTemp = 0;
int.TryParse(downButton.Text, out pTemp);
HandleSwitchEvent(4, PressKind.ToEnd, pTemp);
if(pTemp < 1)
{
downButton.Text="00:00";
HandleSwitchEvent(4, PressKind.CommandOff, pTemp); 
}
if((pTemp >= 1) && (pTemp < 10))
{
downButton.Text="00:0";
HandleSwitchEvent(4, PressKind.CommandToLow, pTemp); 
}
if(pTemp >= 10)
{
downButton.Text="00:";
HandleSwitchEvent(4, PressKind.CommandToHigh, pTemp); 
}
}
isMotionActive = false;
isProximityActive = false;
}
statusLabel.Text = "";
powerLed.LEDValue = false;
return true;
}catch(Exception ex){
errorReporter.RaiseError("KeyReleasedEvent", 0, ex.ToString(), ex.Source);
return false;
}
}



/// <summary>
/// Proximity.hos is read on every event, and the line for the new status runs if not blank; i2cLed
/// shows in-range. Coming in range calls ResumeAfterDelay, while any other status arms the wait
/// timer through StartProximityTimer with configBase.
/// </summary>
public bool ProximityEvent(object sender, ProximityChangedEventArgs e)
{
try{
HouseBaseAccess pTemp = new HouseBaseAccess(houseAccess.HauseBasePath+"\\\\ExternalScripts\\"+"Proximity.hos");
string pString = "";
if(e.ProxStatus == eProximityStatus.InRange)
{
pString = pTemp.ReadText("IsCloseScriptLine",""); 
i2cLed.LEDValue = true;
}
if(e.ProxStatus == eProximityStatus.OutOfRange)
{
pString = pTemp.ReadText("IsDistantScriptLine",""); 
i2cLed.LEDValue = false;
} 
if(pString.Trim() != "")
{
proximityScriptRunner.RunScript(pString);
}
if(e.ProxStatus == eProximityStatus.InRange){
ResumeAfterDelay();
}else{
StartProximityTimer(configBase);
}
return true;
}catch(Exception ex){
errorReporter.RaiseError("ProximityEvent", 0, ex.ToString(), ex.Source);
return false;
}
}
 

/// <summary>
/// Follows the ProximityEvent pattern with Motion.hos and lightLed, but without resuming or arming
/// a timer.
/// </summary>
public bool MotionSensorEvent(object sender, BradeTix.MotionChangedEventArgs e)
{
try{
HouseBaseAccess pTemp = new HouseBaseAccess(houseAccess.HauseBasePath+"\\\\ExternalScripts\\"+"Motion.hos");
string pString = "";
if(e.MotionStatus == BradeTix.eMotionStatus.MotionDetected)
{  
pString = pTemp.ReadText("IsMovingScriptLine","");
lightLed.LEDValue = true;
}
if(e.MotionStatus == BradeTix.eMotionStatus.NoMotionDeteced)
{
pString = pTemp.ReadText("IsStiffScriptLine",""); 
lightLed.LEDValue = false;
} 
if(pString.Trim() != "")
{
proximityScriptRunner.RunScript(pString);
}
return true;
}catch(Exception ex){
errorReporter.RaiseError("MotionSensorEvent", 0, ex.ToString(), ex.Source);
return false;
}
}


/// <summary>
/// Input1And2Pressed sets both booleans. isPhotoReady and previousInput2State hold the previous
/// event's states: a rising edge runs the input's On line, a falling edge its Off line, and any
/// change also runs its Status line. Example: previously input 1 off and input 2 on, now
/// Input1And2Pressed, so Input1On and Input1Status run and input 2 runs nothing.
/// </summary>
public bool I2CIN2SensorEvent(object sender, I2CIN2ChangedEventArgs e)
{
try{
HouseBaseAccess pTemp = new HouseBaseAccess(houseAccess.HauseBasePath+"\\\\ExternalScripts\\"+"InputStates.hos");
string pString = "";
bool pInput1Value = (e.InputState==eInputState.Input1Pressed)||(e.InputState==eInputState.Input1And2Pressed);
bool pInput2Value = (e.InputState==eInputState.Input2Pressed)||(e.InputState==eInputState.Input1And2Pressed);
proximityLed.LEDValue = pInput1Value;
motionLed.LEDValue = pInput2Value;
if((pInput1Value == true) && (isPhotoReady == false))
{  
pString = pTemp.ReadText("Input1OnScriptLine","");
}
if((pInput1Value == false) && (isPhotoReady == true))
{
pString = pTemp.ReadText("Input1OffScriptLine","");
} 
if(pString.Trim() != "")
{
proximityScriptRunner.RunScript(pString);
}

// Reset so a line read for input 1 is not run again for input 2.
pString = "";
if((pInput2Value == true) && (previousInput2State == false))
{  
pString = pTemp.ReadText("Input2OnScriptLine","");
}
if((pInput2Value == false) && (previousInput2State == true))
{
pString = pTemp.ReadText("Input2OffScriptLine","");
} 
if(pString.Trim() != "")
{
proximityScriptRunner.RunScript(pString);
}

pString = "";
if(pInput1Value != isPhotoReady)
{
pString = pTemp.ReadText("Input1StatusScriptLine","");
} 
if(pString.Trim() != "")
{
proximityScriptRunner.RunScript(pString);
}

pString = "";
if(pInput2Value != previousInput2State)
{
pString = pTemp.ReadText("Input2StatusScriptLine","");
} 
if(pString.Trim() != "")
{
proximityScriptRunner.RunScript(pString);
}

// Updated only after all four comparisons, since each compares against the previous event.
isPhotoReady = pInput1Value;
previousInput2State = pInput2Value;
return true;
}catch(Exception ex){
errorReporter.RaiseError("I2CIN2Sensorvent", 0, ex.ToString(), ex.Source);
return false;
}
}

/// <summary>
/// Clears isConnected so presses act as keys again, cancels a pending slideTimer wait, and starts
/// syncTimer at 100 ms.
/// </summary>
private void ResumeAfterDelay()
{
 isConnected = false;
 slideTimer.Stop();
 syncTimer.Interval = 100;
 syncTimer.Start();
}
 


/// <summary>
/// Arms slideTimer only when WaitInterval is above 0 and WaitScriptLine is not blank. WaitInterval
/// is in seconds, so the default 20 gives 20000 ms. Errors are reported, not thrown.
/// </summary>
private void StartProximityTimer(HouseBaseAccess pHB)
{
try{
 if((pHB.ReadIntegerText("WaitInterval",20) > 0) && (pHB.ReadText("WaitScriptLine","").Trim() != ""))
 {
 slideTimer.Interval = pHB.ReadIntegerText("WaitInterval",20)*1000;
 slideTimer.Start();
 }
 }catch(Exception ex){
errorReporter.RaiseError("StartWaitScript", 0, ex.ToString(), ex.Source);
}
}



/// <summary>
/// Dunkel runs isDarkScriptLine and Hell runs isSunnyScriptLine from LightSensor.hos; no LED
/// changes.
/// </summary>
public bool LightSensorEvent(object sender, BradeTix.LightSensorChangedEventArgs e)
{
try{
HouseBaseAccess pTemp = new HouseBaseAccess(houseAccess.HauseBasePath+"\\\\ExternalScripts\\"+"LightSensor.hos");
string pString = "";
if(e.Brightness == eBrightness.Dunkel)
{  
pString = pTemp.ReadText("isDarkScriptLine",""); 
}
if(e.Brightness == eBrightness.Hell)
{
pString = pTemp.ReadText("isSunnyScriptLine","");
} 
if(pString.Trim() != "")
{
proximityScriptRunner.RunScript(pString);
}
return true;
}catch(Exception ex){
errorReporter.RaiseError("LightSensorEvent", 0, ex.ToString(), ex.Source);
return false;
}
}



/// <summary>
/// Does no work and returns true.
/// </summary>
public bool IrgendeinEvent(object sender, ProximityChangedEventArgs e)
{
try{
return true;
}catch(Exception ex){
errorReporter.RaiseError("IrgendeinEvent", 0, ex.ToString(), ex.Source);
return false;
}
}

/// <summary>
/// While isConnected is set, KeyPressedEvent sends every press to ResumeAfterDelay, which clears
/// it.
/// </summary>
private void SuspendPlayback(object sender, EventArgs e)
{
isConnected = true;
}

/// <summary>
/// Steps panelIndex back through panelMap, wrapping from 0 to the last entry (with 5 entries, 0
/// becomes 4). ALARM_POS is cleared and retryCount reset before LoadSelectedItem(true).
/// </summary>
private void PreviousTrack()
{
try
{
StopCurrentAudio();
// StopCurrentAudio must run before this, since it stops audio only while localAddress is set.
localAddress = null; 
if(panelIndex > 0)
{
panelIndex--;
}
else
{
panelIndex = panelMap.Count - 1;
}
houseAccess.WriteText("ALARM_POS",""); 
retryCount = 0; 
LoadSelectedItem(true);
}
catch (Exception ex)
{
 errorReporter.RaiseError("SetAlarmForward", 0, ex.ToString(), ex.Source);
}
}



/// <summary>
/// Mirrors PreviousTrack forward: with 5 entries, index 4 wraps to 0.
/// </summary>
private void NextTrack()
{
try
{
StopCurrentAudio();
localAddress = null;
if(panelIndex < (panelMap.Count - 1))
{
panelIndex++;
}
else
{
panelIndex = 0;
}
houseAccess.WriteText("ALARM_POS", "");  
retryCount = 0; 
LoadSelectedItem(true);
}
catch (Exception ex)
{
 errorReporter.RaiseError("SetAlarmBackward", 0, ex.ToString(), ex.Source);
}
}

private void StopCurrentAudio()
{
try
{
if (localAddress != null)
{
switchConnector.Connector.StopAudio(localAddress);
switchConnector.Connector.StopAudio(switchAddress);
}
}
catch (Exception ex)
{
 errorReporter.RaiseError("StopAlarmPlay", 0, ex.ToString(), ex.Source);
}
}

/// <summary>
/// Never returns, so it needs its own thread. Each pass while the switch is not busy handles every
/// file in SOUND\Switch. A .wav file is copied to a temp wave file and a .txt file is spoken into
/// one. Each source file is then deleted whatever its extension, so the folder acts as a queue. A
/// file whose handling threw before its delete stays and is tried on the next pass, 1500 ms later.
/// </summary>
private void PlayAudioQueue()
{
while(true)
{
try
{
int pVolume = 255;
string pTempFile = "";
HouseBaseAccess pGHB = new HouseBaseAccess(houseAccess.HauseBasePath+"\\\\Audio\\\\Devices\\\\Switch"+"\\\\Speakers\\");
HouseBaseAccess.CheckAndMake(houseAccess.HauseBasePath+"\\\\Audio\\\\Devices\\\\Switch"+"\\\\Output\\", false);
 

if(switchConnector.AudioBusy == false)
{
 foreach(string pFileName in Directory.GetFiles(houseAccess.HauseBasePath+"\\\\Audio\\\\"+"SOUND\\\\Switch"))
 {  
 pTempFile = "";
 switch(Path.GetExtension(pFileName).ToUpper())
 {
 case ".WAV":
 {
 pVolume = pGHB.ReadIntegerText("SpeakerVolume",255);
 pTempFile = Path.GetTempPath()+"\\\\"+Guid.NewGuid().ToString()+".wav";
 File.Copy(pFileName, pTempFile);
 break;
 }
 case ".TXT": 
 {
 pVolume = pGHB.ReadIntegerText("SpeakerVolume",255);
 pTempFile = Path.GetTempPath()+"\\\\"+Guid.NewGuid().ToString()+".wav";
 String pFileText = File.ReadAllText(pFileName);
 SpeakToWaveFile(pFileText, pTempFile);

 break;
 }
                }
            if (pTempFile != "")
            {
            // Volume defaults to 255 and is capped at 100 before the byte cast, so 255 becomes
            // 100.
            if (pVolume > 100)
            {
             pVolume = 100;
            }
            switchConnector.Connector.PlayRemoteAudio(switchAddress, IPAddress.Any, (byte)pVolume);
           
            using (FileStream pFileStream = new FileStream(pTempFile, FileMode.Open))
            {
                // While lastScriptTime lies in the future nothing is streamed, yet the temp and
                // source files are still deleted.
                if (lastScriptTime <= DateTime.Now)
                {
                    // AudioBusy is true only during the send; the catch also resets it, so a
                    // failed send does not leave the folder skipped.
                    switchConnector.AudioBusy = true;
                    switchConnector.Connector.SendAudioStream(switchAddress, pFileStream);
                    switchConnector.AudioBusy = false;
                }
            }

            // Stops the remote audio started above even when nothing was streamed.
            switchConnector.Connector.StopAudio(switchAddress);
            
            try
            { 
             // A failed temp-file delete is ignored and leaves the file in the temp folder.
             File.Delete(pTempFile);
            }
            catch { }
            }
            try
            { 
            File.Delete(pFileName);
            }
            catch { }
            }
 }
 }
catch (Exception ex)
{
 switchConnector.AudioBusy = false;
 errorReporter.RaiseError("PlayAudioFiles", 0, ex.ToString(), ex.Source); 
}
Thread.Sleep(1500);
}
}




/// <summary>
/// Kept apart from PlayAudioQueue, so that where System.Speech is missing (Mono) only this call
/// fails, inside the queue's error handling, and not the queue's thread.
/// </summary>
private static void SpeakToWaveFile(string pFileText, string pTempFile)
{
 SpeechSynthesizer pSpeaker = new SpeechSynthesizer();
 // Text files are spoken into a 24 kHz, 16-bit, mono wave file. Volume 100 is the synthesizer
 // maximum; speaker volume is applied by PlayAudioQueue.
 SpeechAudioFormatInfo pAudioFormat = new SpeechAudioFormatInfo(24000, AudioBitsPerSample.Sixteen, AudioChannel.Mono);
 pSpeaker.Volume = 100;
 pSpeaker.SetOutputToWaveFile(pTempFile, pAudioFormat); 
 pSpeaker.Speak(pFileText);
 // Detaches the synthesizer from the wave file before the caller opens it for streaming.
 pSpeaker.SetOutputToNull(); 
}

private void ShowInfoMessage(object sender, EventArgs e)
{
MessageBox.Show(listLabel.Text, "Mini Recorder", MessageBoxButtons.OK);
}

/// <summary>
/// This and the next three tick handlers only stop one timer each (pollTimer, retryTimer,
/// clockTimer, idleTimer).
/// </summary>
private void OnMessageTimerTick(object sender, EventArgs e)
{
pollTimer.Stop();
}

private void OnRetryTimerTick(object sender, EventArgs e)
{
retryTimer.Stop();
}

private void OnAudioTimerTick(object sender, EventArgs e)
{
clockTimer.Stop();
}

private void OnBlinkTimerTick(object sender, EventArgs e)
{
idleTimer.Stop();
}

/// <summary>
/// While isRunning, adds one to rightButton's count, sends StepUpdate with it and sets holdDelayMs.
/// So after the first pressDelayMs wait, steps come every holdDelayMs; otherwise the timer stops.
/// </summary>
private void OnPosition1RepeatTick(object sender, EventArgs e)
{
try
{
if(isRunning == true)
{
int pTemp = 0;
int.TryParse(rightButton.Text, out pTemp);
pTemp++;
rightButton.Text = pTemp.ToString();
HandleSwitchEvent(1, PressKind.StepUpdate, pTemp);
keyTimer.Interval = holdDelayMs;
}
else
{
keyTimer.Stop();
}
}
catch (Exception ex)
{
errorReporter.RaiseError("PositionASpinControl", 0, ex.ToString(), ex.Source);
}
}



/// <summary>
/// Same as OnPosition1RepeatTick for switch 2, upButton and proximityTimer.
/// </summary>
private void OnPosition2RepeatTick(object sender, EventArgs e)
{
try
{
if(isRunning == true)
{
int pTemp = 0;
int.TryParse(upButton.Text, out pTemp);
pTemp++;
upButton.Text = pTemp.ToString();
HandleSwitchEvent(2, PressKind.StepUpdate, pTemp);
proximityTimer.Interval = holdDelayMs; 
}
else
{
proximityTimer.Stop();
}
}
catch (Exception ex)
{
errorReporter.RaiseError("PositionBSpinControl", 0, ex.ToString(), ex.Source);
}
}

/// <summary>
/// Same as OnPosition1RepeatTick for switch 3, leftButton and position3Timer.
/// </summary>
private void OnPosition3RepeatTick(object sender, EventArgs e)
{
try
{
if(isRunning == true)
{
int pTemp = 0;
int.TryParse(leftButton.Text, out pTemp);
pTemp++;
leftButton.Text = pTemp.ToString();
HandleSwitchEvent(3, PressKind.StepUpdate, pTemp);
position3Timer.Interval = holdDelayMs;
}
else
{
position3Timer.Stop();
}
}
catch (Exception ex)
{
errorReporter.RaiseError("PositionCSpinControl", 0, ex.ToString(), ex.Source);
}
}

/// <summary>
/// Same as OnPosition1RepeatTick for switch 4, downButton and lightTimer.
/// </summary>
private void OnPosition4RepeatTick(object sender, EventArgs e)
{
try
{
if(isRunning == true)
{
int pTemp = 0;
int.TryParse(downButton.Text, out pTemp);
pTemp++;
downButton.Text = pTemp.ToString();
HandleSwitchEvent(4, PressKind.StepUpdate, pTemp);
lightTimer.Interval = holdDelayMs; 
}
else
{
lightTimer.Stop();
}
}
catch (Exception ex)
{
errorReporter.RaiseError("PositionDSpinControl", 0, ex.ToString(), ex.Source);
}
}
/// <summary>
/// An empty string returns "" without calling motionScriptRunner; any other text, whitespace
/// included, goes to EvalLT and its result is returned as a string.
/// </summary>
private string EvaluateScript(string pTxt)
{
if(pTxt != "")
{
return motionScriptRunner.EvalLT(pTxt).ToString();
}
else
{
return "";
}
}


}
}
