/*
 * Serves the dashboard's AJAX calls as static page methods, each taking a JSON object and acting
 * on one device named by its entry name. UpdateWidget reads a widget's current state as a short
 * string. SetDimmerValue, SetColorTemperatureValue and SetValue change state by building a script
 * command and passing it to ScriptRunnerWrapper.RunScript. When a lookup returns null or Exists()
 * is false, a method returns "[ERR]: not found". Errors therefore reach the client as ordinary
 * return strings rather than exceptions.
 */
using System;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Controls.AlarmZones;
using HouseBaseData.Controls.Status;
using HouseBaseData.Sensors;
using Newtonsoft.Json.Linq;

public partial class Panels_Computer_Dashboard_WidgetAjax : Visi2PageBase
{

    [System.Web.Services.WebMethod(EnableSession = true)]
    public static string UpdateWidget(object data)
    {
        // The posted object is turned back into text and parsed again, so JSON syntax errors
        // surface here as a JObject.Parse exception.
        var obj = JObject.Parse(data.ToString());

        var typeToken = obj["type"];
        var entryNameToken = obj["entryName"];

        var typeString = typeToken.ToString();
        var name = "";
        // A missing entryName leaves the name empty, which the lookups below then treat as not
        // found. The Anwesend case does not use the name at all.
        if (entryNameToken != null) name = entryNameToken.ToString();

        // The type match ignores case, so "memo" and "Memo" both work. An unknown name makes
        // Enum.Parse throw, and a missing "type" key throws on ToString above.
        var type = (HBDashboard.WidgetType) Enum.Parse(typeof(HBDashboard.WidgetType), typeString, true);

        switch (type)
        {
            case HBDashboard.WidgetType.Memo:
                //Comp/Widget/Memo
                var memo = HBMemo.FindMemoryByName(name);
                if (memo == null) return "[ERR]: not found";
                return memo.Value;

            case HBDashboard.WidgetType.Meteo:
                //Comp/Widget/Temperatur
                var temp = HBMeteo.FindByEntryName(name);
                if ((temp == null) || !temp.Exists()) return "[ERR]: not found";
                var act = temp.ActValue;
                // The "##.00" format always gives two decimals in the current culture, with no
                // forced leading digit: 21.5 becomes "21.50" and 0.5 becomes ".50".
                return act.ToString("##.00");
            
            case HBDashboard.WidgetType.Director:
                //Comp/Widget/Value
                var directr = HBDirector.FindByName(name);
                if ((directr == null) || !directr.Exists()) return "[ERR]: not found";
                return directr.ProcValue.ToString();

            case HBDashboard.WidgetType.Relais:
                //Comp/Widget/Onoff
                var relais = HBRelais.FindByName(name);
                if ((relais == null) || !relais.Exists()) return "[ERR]: not found";
                return relais.ProcValue ? "true" : "false";

            case HBDashboard.WidgetType.Dimmer:
                //Comp/Widget/Dimmer
                var dimmer = HBDimmer.FindByName(name);
                if ((dimmer == null) || !dimmer.Exists()) return "[ERR]: not found";
                // The result pairs the name and level, for example "Lamp1;40", so the client can
                // tell which dimmer the value belongs to.
                return dimmer.EntryName + ";" + dimmer.ProcValue;

            case HBDashboard.WidgetType.AlarmZone:
                //Comp/Widget/Alarm
                var zones = HBAlarmZone.FindAll(false);
                // Alarm zones have no lookup by name here, so all zones are loaded and matched on
                // entry name ignoring case. The first match is used.
                if (!zones.Any(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase))) return "[ERR]: not found";
                var zone = zones.First(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase));
                var z = "";
                // Zone statuses are grouped into the four strings the client handles. A status
                // with no case here returns an empty string.
                switch (zone.CurrentStatus)
                {
                    case HBAlarmZone.AlarmStatus.Off:
                        z = "off";
                        break;
                    case HBAlarmZone.AlarmStatus.Disarmed:
                    case HBAlarmZone.AlarmStatus.Armed:
                        z = "armed";
                        break;
                    case HBAlarmZone.AlarmStatus.Prealarm:
                        z = "pre";
                        break;
                    case HBAlarmZone.AlarmStatus.Active:
                    case HBAlarmZone.AlarmStatus.Confirmed:
                        z = "alarm";
                        break;
                }
                return z;

            case HBDashboard.WidgetType.Anwesend:
                //Comp/Widget/Anwesend
                return new HBStatus().StatusAttend.ProcChoice.ToLower();
                
            case HBDashboard.WidgetType.Rolladen:
                //Comp/Widget/Rolladen
                var rolladen = HBShutter.FindByName(name);
                if ((rolladen == null) || !rolladen.Exists()) return "[ERR]: not found";
                var height = rolladen.VisiHeight;
                return height.ToString();

            case HBDashboard.WidgetType.Tube:
                //Comp/Widget/MediaTube
                var tube = HBMediaTube.Get(name);
                if ((tube == null) || !tube.Exists()) return "[ERR]: not found";
                return tube.IsPlaying ? "play" : "stop";

            case HBDashboard.WidgetType.Scene:
                //Comp/Widget/Scene
                var scene = HBScene.FindByName(name);
                if ((scene == null) || !scene.Exists()) return "[ERR]: not found";
                // Scene activity is not a stored value. It is evaluated by running an
                // IsSceneActive expression with the scene name in quotes, and the other arguments
                // are passed as written.
                var isActive = ScriptRunner.ScriptRunnerWrapper.EvalBool("IsSceneActive (\"" + scene.EntryName + "\", 10, \"\")");
                return isActive ? "on" : "off";
                
            // Widget types with no live value are answered with "[OK]" so that client polling
            // still gets a reply.
            default:
                return "[OK]";
        }

    }

    [System.Web.Services.WebMethod(EnableSession = true)]
    public static string SetDimmerValue(object data)
    {
        var obj = JObject.Parse(data.ToString());

        var whoToken = obj["who"];
        var valueToken = obj["value"];

        string who = whoToken.ToString();
        string value = valueToken.ToString();
       
        // The dimmer name arrives URL-encoded and is decoded before the lookup. The value goes
        // into the script text verbatim once IsNumeric accepts it.
        var dimmer = HBDimmer.FindByName(Visi2Helper.UrlDecode(who));
        if ((dimmer == null) || !dimmer.Exists()) return "[ERR]: not found";
        if (!IsNumeric(value)) return "[ERR]: invalid value";
        ScriptRunner.ScriptRunnerWrapper.RunScript(dimmer, script: "SetDimmerValue \"" + dimmer.EntryName + "\", " + value + ", 250");
        return "[OK]";
    }

    [System.Web.Services.WebMethod(EnableSession = true)]
    public static string SetColorTemperatureValue(object data)
    {
        var obj = JObject.Parse(data.ToString());

        var whoToken = obj["who"];
        var valueToken = obj["value"];

        string who = Visi2Helper.UrlDecode(whoToken.ToString());
        // Colour-temperature controls send the dimmer name with a "CT_" prefix after decoding, so
        // "CT_Lamp1" looks up "Lamp1". Names without the prefix are used unchanged.
        if (who.StartsWith("CT_"))
        {
            who = who.Substring(3);
        }
        string value = valueToken.ToString();

        var dimmer = HBDimmer.FindByName(who);
        if ((dimmer == null) || !dimmer.Exists()) return "[ERR]: not found";
        if (!IsNumeric(value)) return "[ERR]: invalid value";
        ScriptRunner.ScriptRunnerWrapper.RunScript(dimmer, script: "SetDimmerColorTemperature \"" + dimmer.EntryName + "\", " + value + ", 250");
        return "[OK]";
    }
       
    [System.Web.Services.WebMethod(EnableSession = true)]
    public static string SetValue(object data)
    {
        var obj = JObject.Parse(data.ToString());

        var typeToken = obj["type"];
        var entryNameToken = obj["entryName"];
        var valueToken = obj["value"];

        var typeString = typeToken.ToString();
        var name = "";
        var value = "";
        if (entryNameToken != null) name = entryNameToken.ToString();
        if (valueToken != null) value = valueToken.ToString();

        // As in UpdateWidget, the type is parsed ignoring case, and an unknown type throws.
        var type = (HBDashboard.WidgetType)Enum.Parse(typeof(HBDashboard.WidgetType), typeString, true);

        switch (type)
        {
            case HBDashboard.WidgetType.Anwesend:
                //Comp/Widget/Anwesend
                var status = new HBStatus().StatusAttend;
                // "play" sets the attendance status to AusserHaus and "rec" sets it to Zuhause.
                // Any other value changes nothing and still returns "[OK]".
                if (value.ToLower() == "play")
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(status, script: "SetStatus \"" + status.EntryName + "\",\"AusserHaus\"");                    
                }
                else if (value.ToLower() == "rec")
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(status, script: "SetStatus \"" + status.EntryName + "\",\"Zuhause\"");                    
                }
                
                break;

            case HBDashboard.WidgetType.Director:
                //Comp/Widget/Value
                var director = HBDirector.FindByName(name);
                if ((director == null) || !director.Exists()) return "[ERR]: not found";
                // The number is checked before the script runs, because it is placed unquoted into
                // the command text.
                if (!IsNumeric(value)) return "[ERR]: invalid value";
                ScriptRunner.ScriptRunnerWrapper.RunScript(director, script: "SetDirectorValue \"" + director.EntryName + "\", " + value);
                break;

            case HBDashboard.WidgetType.Relais:
                //Comp/Widget/Onoff
                var relais = HBRelais.FindByName(name);
                if ((relais == null) || !relais.Exists()) return "[ERR]: not found";
                // Only the exact lower-case string "true" switches the relay on. Everything else
                // switches it off, including an empty or missing value.
                if (value == "true") 
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(relais, script: "RelaisOn \"" + relais.EntryName + "\"");                    
                }
                else
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(relais, script: "RelaisOff \"" + relais.EntryName + "\"");                    
                }
                break;

            case HBDashboard.WidgetType.Dimmer:
                //Comp/Widget/Dimmer
                var dimmer = HBDimmer.FindByName(name);
                if ((dimmer == null) || !dimmer.Exists()) return "[ERR]: not found";
                // The exact string "125" runs DimmerOnX instead of setting a level, and it is
                // checked before IsNumeric. Other values must be numeric and go to SetDimmerValue.
                if (value == "125")
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(dimmer, script: "DimmerOnX \"" + dimmer.EntryName + "\"");
                }
                else
                {
                    if (!IsNumeric(value)) return "[ERR]: invalid value";
                    ScriptRunner.ScriptRunnerWrapper.RunScript(dimmer, script: "SetDimmerValue \"" + dimmer.EntryName + "\", " + value + ", 250");
                }
                break;

            case HBDashboard.WidgetType.Rolladen:
                //Comp/Widget/Rolladen
                var rolladen = HBShutter.FindByName(name);
                if ((rolladen == null) || !rolladen.Exists()) return "[ERR]: not found";
                // The up and down buttons also act as stop buttons. If the shutter's Direction
                // already reads "UP", pressing up sends ShutterStop; otherwise it sends ShutterUp.
                // Down does the same with "DN".
                if (value.ToLower() == "up") 
                {
                    if (rolladen.Direction.Equals("UP", StringComparison.CurrentCultureIgnoreCase))
                    {
                        ScriptRunner.ScriptRunnerWrapper.RunScript(rolladen, script: "ShutterStop \"" + rolladen.EntryName + "\"");
                    }
                    else
                    {
                        ScriptRunner.ScriptRunnerWrapper.RunScript(rolladen, script: "ShutterUp \"" + rolladen.EntryName + "\"");
                    }
                }
                else if (value.ToLower() == "down")
                {
                    if (rolladen.Direction.Equals("DN", StringComparison.CurrentCultureIgnoreCase))
                    {
                        ScriptRunner.ScriptRunnerWrapper.RunScript(rolladen, script: "ShutterStop \"" + rolladen.EntryName + "\"");
                    }
                    else
                    {
                        ScriptRunner.ScriptRunnerWrapper.RunScript(rolladen, script: "ShutterDown \"" + rolladen.EntryName + "\"");
                    }
                }
                else if (value.ToLower() == "stop")
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(rolladen, script: "ShutterStop \"" + rolladen.EntryName + "\"");
                }
                break;

            case HBDashboard.WidgetType.Tube:
                //Comp/Widget/MediaTube
                var tube = HBMediaTube.Get(name);
                if ((tube == null) || !tube.Exists()) return "[ERR]: not found";
                // The volume commands shift the tube's Volume parameter by +5 or -5, with the
                // remaining arguments passed as written.
                if (value.ToLower() == "volup")
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(tube, script: "ShiftTubeParameter   \"" + tube.EntryName + "\", \"Volume\", 5,0,255");
                }
                else if (value.ToLower() == "voldown")
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(tube, script: "ShiftTubeParameter   \"" + tube.EntryName + "\", \"Volume\", -5,0,255");
                }
                else if (value.ToLower() == "pause")
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(tube, script: "AudioStop \"" + tube.EntryName + "\"");
                }
                else if (value.ToLower() == "play")
                {
                    // Play does not run a script. It assigns PlayCommand from the last audio play
                    // command when that is not blank, and otherwise from the last play command.
                    tube.PlayCommand = !String.IsNullOrWhiteSpace(tube.LastAudioPlayCommand) ? tube.LastAudioPlayCommand : tube.LastPlayCommand;
                }

                break;

            case HBDashboard.WidgetType.AlarmZone:
                //Comp/Widget/Alarm
                var zones = HBAlarmZone.FindAll(false);
                if (!zones.Any(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase))) return "[ERR]: not found";
                var zone = zones.First(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase));
                // Only "arm" triggers a script. Any other value returns "[OK]" without changing
                // the zone.
                if (value.ToLower() == "arm") ScriptRunner.ScriptRunnerWrapper.RunScript(zone, script: "AlarmZoneSet \"" + zone.EntryName + "\", \"S1\", \"\"");
                break;

            case HBDashboard.WidgetType.Scene:
                //Comp/Widget/Scene
                var scene = HBScene.FindByName(name);
                if ((scene == null) || !scene.Exists()) return "[ERR]: not found";
                // "on" runs the scene. Any other value runs RunSceneExt with the extra "=0"
                // argument.
                if (value.ToLower() == "on")
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(scene, script: "RunScene \"" + scene.EntryName + "\", 250");
                }
                else
                {
                    ScriptRunner.ScriptRunnerWrapper.RunScript(scene, script: "RunSceneExt \"" + scene.EntryName + "\", 250, \"=0\"");
                }
                break;
        } 
        // Unrecognised values and types with no case above also end here, so "[OK]" means no error
        // was found, not that an action ran.
        return "[OK]";
    }

    /// <summary>
    /// Parses with invariant culture and the Float style, so "12.5", "-3" and "1e3" pass while
    /// "12,5" and "1,000" fail. Only acceptance is returned; the parsed number is discarded.
    /// </summary>
    private static bool IsNumeric(string value)
    {
        double number;
        return double.TryParse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out number);
    }

}
