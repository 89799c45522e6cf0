using System;
using System.IO;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls;
using HouseBaseData.Controls.Status;

namespace ScriptRunner.Engine
{
    /// <summary>
    /// The device functions of the script language. A call names its device by entry name and
    /// writes the device's set values (ProcValue, ProcHeight, ...) into its node under the data
    /// root; the interface that drives the device reads them from there, switches the device and
    /// reports the state back in the Act* values, which the Get* functions read.
    /// </summary>
    public static class DeviceFunctions
    {
        private const int FullOn = 255;

        internal static void RegisterAll()
        {
            // Relais: ProcValue 1/0.
            Functions.Register("RelaisOn", (c, a) => SetRelais(c, a, true));
            Functions.Register("RelaisOff", (c, a) => SetRelais(c, a, false));
            Functions.Register("ToggleRelais", (c, a) =>
            {
                var relais = new HBRelais(Find(c, Name(a), "Actors", "Relais"));
                relais.ProcValue = !relais.ActValue;
                return null;
            });
            Functions.Register("GetRelaisValue", (c, a) => new HBRelais(Find(c, Name(a), "Actors", "Relais")).ActValue ? 1.0 : 0.0);
            Functions.Register("RelaisGroupOn", (c, a) => SetRelaisGroup(c, a, true));
            Functions.Register("RelaisGroupOff", (c, a) => SetRelaisGroup(c, a, false));

            // Dimmer: ProcValue 0..255, ProcSpeed from the optional speed argument.
            Functions.Register("SetDimmerValue", (c, a) => SetDimmer(c, a, Values.ToInt(Functions.Arg(a, 1)), 2));
            Functions.Register("DimmerOn", (c, a) => SetDimmer(c, a, FullOn, 1));
            Functions.Register("DimmerOnX", (c, a) => SetDimmer(c, a, LastOnValue(Dimmer(c, a)), 1));
            Functions.Register("DimmerOff", (c, a) => SetDimmer(c, a, 0, 1));
            Functions.Register("ToggleDimmerX", (c, a) =>
            {
                HBDimmer dimmer = Dimmer(c, a);
                return SetDimmer(c, a, dimmer.ActValue > 0 ? 0 : LastOnValue(dimmer), 1);
            });
            Functions.Register("ToggleDimmer", (c, a) =>
            {
                int min = Values.ToInt(Functions.Arg(a, 1));
                int max = Values.ToInt(Functions.Arg(a, 2));
                return SetDimmer(c, a, Dimmer(c, a).ActValue > min ? min : max, 3);
            });
            Functions.Register("GetDimmerValue", (c, a) => (double)Dimmer(c, a).ActValue);
            Functions.Register("SetDimmerRGBColor", SetDimmerColor);
            Functions.Register("DimmerRGBFarbe", SetDimmerColor);
            Functions.Register("SetDimmerColorTemperature", (c, a) =>
            {
                HBDimmer dimmer = Dimmer(c, a);
                SetSpeed(dimmer, a, 2);
                dimmer.ProcTemperature = Values.ToInt(Functions.Arg(a, 1));
                return null;
            });

            // Shutter: ProcHeight/ProcLamPos 0 (down) .. 255 (up); ProcHeight -1 stops.
            Functions.Register("ShutterUp", (c, a) => MoveShutter(Shutter(c, a), FullOn));
            Functions.Register("ShutterDown", (c, a) => MoveShutter(Shutter(c, a), 0));
            Functions.Register("ShutterStop", (c, a) => StopShutter(Shutter(c, a)));
            Functions.Register("SetShutterHeight", (c, a) =>
            {
                Shutter(c, a).ProcHeight = Values.ToInt(Functions.Arg(a, 1));
                return null;
            });
            Functions.Register("SetShutterLamPos", (c, a) =>
            {
                Shutter(c, a).ProcLamPos = Values.ToInt(Functions.Arg(a, 1));
                return null;
            });
            Functions.Register("SetShutterValue", (c, a) =>
            {
                // -1 leaves that axis as it is.
                HBShutter shutter = Shutter(c, a);
                int height = Values.ToInt(Functions.Arg(a, 1));
                int lamPos = Values.ToInt(Functions.Arg(a, 2));
                if (lamPos != -1) shutter.ProcLamPos = lamPos;
                if (height != -1) shutter.ProcHeight = height;
                return null;
            });
            Functions.Register("ShutterUpStop", (c, a) =>
            {
                HBShutter shutter = Shutter(c, a);
                return IsMoving(shutter) ? StopShutter(shutter) : MoveShutter(shutter, FullOn);
            });
            Functions.Register("ShutterDownStop", (c, a) =>
            {
                HBShutter shutter = Shutter(c, a);
                return IsMoving(shutter) ? StopShutter(shutter) : MoveShutter(shutter, 0);
            });
            Functions.Register("ShutterTriState", (c, a) =>
            {
                // Moving: stop; standing: the other way than last time.
                HBShutter shutter = Shutter(c, a);
                if (IsMoving(shutter)) return StopShutter(shutter);
                return MoveShutter(shutter, shutter.LastDirection == "UP" ? 0 : FullOn);
            });
            Functions.Register("GetShutterValue", (c, a) => (double)Shutter(c, a).ActHeight);
            Functions.Register("GetShutterLamPos", (c, a) => (double)Shutter(c, a).ActLamPos);

            // Director (set point): ProcValue; a preset copies its P_* values.
            Functions.Register("SetDirectorValue", (c, a) =>
            {
                new HBDirector(Find(c, Name(a), "Actors", "Directors")).ProcValue = (float)Values.ToDouble(Functions.Arg(a, 1));
                return null;
            });
            Functions.Register("GetDirectorValue", (c, a) => (double)new HBDirector(Find(c, Name(a), "Actors", "Directors")).ActValue);
            Functions.Register("SetDirectorPreset", SetDirectorPreset);

            // Scenes, status, wake-up calls.
            Functions.Register("RunScene", RunScene);
            Functions.Register("RunSceneExt", RunSceneExt);
            Functions.Register("IsSceneActive", IsSceneActive);
            Functions.Register("SetStatus", (c, a) =>
            {
                new HBStatus(Find(c, Name(a), "Controls", "Status")).ProcChoice = Values.ToText(Functions.Arg(a, 1));
                return null;
            });
            Functions.Register("WakeUpOff", (c, a) =>
            {
                var wakeUp = new HBWakeUpCall(Find(c, Name(a), "Controls", "WakeUpCalls").HouseBasePath);
                wakeUp.Snooze = 0;
                wakeUp.Off = true;
                ScriptEngine.RunNodeProgram(c, wakeUp, "Prg_Off");
                return null;
            });
            Functions.Register("WakeUpSnooze", (c, a) =>
            {
                var wakeUp = new HBWakeUpCall(Find(c, Name(a), "Controls", "WakeUpCalls").HouseBasePath);
                wakeUp.Snooze = Values.ToInt(Functions.Arg(a, 1));
                ScriptEngine.RunNodeProgram(c, wakeUp, "Prg_Snooze");
                return null;
            });
            // RaiseAlarmSensor/ResetAlarmSensor sensor, alarm (Alarm, Alarm1, Sabotage, ...): the alarm
            // sensor's program for that alarm, Prg_<alarm> or Prg_<alarm>Reset (SetAlarm/PopUpAlarm.aspx).
            Functions.Register("RaiseAlarmSensor", (c, a) => { ScriptEngine.RunNodeProgram(c, Find(c, Name(a), "Sensors", "Alarm"), "Prg_" + Values.ToText(Functions.Arg(a, 1))); return null; });
            Functions.Register("ResetAlarmSensor", (c, a) => { ScriptEngine.RunNodeProgram(c, Find(c, Name(a), "Sensors", "Alarm"), "Prg_" + Values.ToText(Functions.Arg(a, 1)) + "Reset"); return null; });

            // DirectGatewaySendValue interface, nodeName, value[, type]: one command into the
            // interface's queue.
            Functions.Register("DirectGatewaySendValue", (c, a) =>
            {
                HBNode interfaceNode = Find(c, Name(a), "Interface");
                new DirectGateway.DirectGateway(interfaceNode).SendValue(
                    Values.ToText(Functions.Arg(a, 1)), Values.ToText(Functions.Arg(a, 2)), a.Length > 3 ? Values.ToText(a[3]) : "STD");
                return null;
            });

            // ProcessStep process, step: the step sequence leaves its step (Prg_Leave) and enters
            // the given one (ActStep, Prg_Entry).
            Functions.Register("ProcessStep", (c, a) =>
            {
                var process = new HouseBaseData.Controls.Processes.HBProcess(Find(c, Name(a), "Controls", "Processes"));
                if (!string.IsNullOrEmpty(process.ActStep)) ScriptEngine.RunNodeProgram(c, process.GetProcessStepByName(process.ActStep), "Prg_Leave");
                process.ActStep = Values.ToText(Functions.Arg(a, 1));
                ScriptEngine.RunNodeProgram(c, process.GetProcessStepByName(process.ActStep), "Prg_Entry");
                return null;
            });

            // ProceedProcessor processor: runs the processor's program (Prg) with its parameters
            // Par1..Par9 as P1..P9; the run's time and error (none: empty) go to LastRun and
            // LastRun_Result, which the processor pages show.
            Functions.Register("ProceedProcessor", ProceedProcessor);
        }

        #region Processor

        private static object ProceedProcessor(ScriptContext c, object[] a)
        {
            var processor = new HBProcessor(Find(c, Name(a), "Controls", "Processors"));
            var run = new ScriptContext(c.HouseBaseRoot, processor);
            string[] par = { null, processor.Par1, processor.Par2, processor.Par3, processor.Par4, processor.Par5, processor.Par6, processor.Par7, processor.Par8, processor.Par9 };
            Array.Copy(par, run.P, par.Length);
            string result = string.Empty;
            try
            {
                Interpreter.Run(processor.Prg, run);
            }
            catch (ScriptException e)
            {
                result = e.Message;
            }
            processor.LastRun = DateTime.Now;
            processor.LastRunResult = result;
            if (result.Length > 0) throw new ScriptException(processor.EntryName + "/Prg: " + result);
            return null;
        }

        #endregion

        #region Lookup

        private static string Name(object[] a)
        {
            return Values.ToText(Functions.Arg(a, 0));
        }

        /// <summary>
        /// The node named <paramref name="name"/> (case ignored) in the given folder under the
        /// script's data root; an error if there is none.
        /// </summary>
        public static HBNode Find(ScriptContext c, string name, params string[] folder)
        {
            string parent = Path.Combine(new[] { c.HouseBaseRoot }.Concat(folder).ToArray());
            if (!string.IsNullOrEmpty(name) && Directory.Exists(parent))
            {
                string exact = Path.Combine(parent, name);
                if (Directory.Exists(exact)) return new HBNode(exact);
                string match = Directory.GetDirectories(parent)
                    .FirstOrDefault(d => Path.GetFileName(d).Equals(name, StringComparison.OrdinalIgnoreCase));
                if (match != null) return new HBNode(match);
            }
            throw new ScriptException(string.Join("/", folder) + " '" + name + "' not found");
        }

        #endregion

        #region Relais

        private static object SetRelais(ScriptContext c, object[] a, bool on)
        {
            new HBRelais(Find(c, Name(a), "Actors", "Relais")).ProcValue = on;
            return null;
        }

        private static object SetRelaisGroup(ScriptContext c, object[] a, bool on)
        {
            string group = Name(a);
            string folder = Path.Combine(c.HouseBaseRoot, "Actors", "Relais");
            if (!Directory.Exists(folder)) return null;
            foreach (string dir in Directory.GetDirectories(folder))
            {
                var relais = new HBRelais(dir);
                if (relais.IsInGroup(group)) relais.ProcValue = on;
            }
            return null;
        }

        #endregion

        #region Dimmer

        private static HBDimmer Dimmer(ScriptContext c, object[] a)
        {
            return new HBDimmer(Find(c, Name(a), "Actors", "Dimmer"));
        }

        private static int LastOnValue(HBDimmer dimmer)
        {
            return dimmer.LastOnValue > 0 ? dimmer.LastOnValue : FullOn;
        }

        private static void SetSpeed(HBDimmer dimmer, object[] a, int speedIndex)
        {
            if (a.Length > speedIndex) dimmer.ProcSpeed = Values.ToInt(a[speedIndex]);
        }

        private static object SetDimmer(ScriptContext c, object[] a, int value, int speedIndex)
        {
            HBDimmer dimmer = Dimmer(c, a);
            SetSpeed(dimmer, a, speedIndex);
            dimmer.ProcValue = value;
            return null;
        }

        private static object SetDimmerColor(ScriptContext c, object[] a)
        {
            HBDimmer dimmer = Dimmer(c, a);
            SetSpeed(dimmer, a, 4);
            dimmer.ProcColorR = Values.ToInt(Functions.Arg(a, 1));
            dimmer.ProcColorG = Values.ToInt(Functions.Arg(a, 2));
            dimmer.ProcColorB = Values.ToInt(Functions.Arg(a, 3));
            return null;
        }

        #endregion

        #region Shutter

        private static HBShutter Shutter(ScriptContext c, object[] a)
        {
            return new HBShutter(Find(c, Name(a), "Actors", "Shutter").HouseBasePath);
        }

        private static bool IsMoving(HBShutter shutter)
        {
            return shutter.Direction == "UP" || shutter.Direction == "DN";
        }

        private static object MoveShutter(HBShutter shutter, int position)
        {
            // Height and slats both at 255 (or both at 0) is a full run up (down).
            shutter.ProcLamPos = position;
            shutter.ProcHeight = position;
            return null;
        }

        private static object StopShutter(HBShutter shutter)
        {
            shutter.ProcHeight = -1;
            return null;
        }

        #endregion

        #region Director

        private static object SetDirectorPreset(ScriptContext c, object[] a)
        {
            // The preset is a sub node of a director's "Presets"; its P_<name> values become the
            // director's <name> values.
            string presetName = Name(a);
            string directors = Path.Combine(c.HouseBaseRoot, "Actors", "Directors");
            if (Directory.Exists(directors))
            {
                foreach (string dir in Directory.GetDirectories(directors))
                {
                    var director = new HBDirector(dir);
                    HBNode presets = director.GetSubNode("Presets");
                    if (!presets.Exists()) continue;
                    HBNode preset = presets.SubNodes.FirstOrDefault(p => p.EntryName.Equals(presetName, StringComparison.OrdinalIgnoreCase));
                    if (preset == null) continue;
                    foreach (string file in Directory.GetFiles(preset.HouseBasePath, "*.txt"))
                    {
                        string attribute = Path.GetFileNameWithoutExtension(file);
                        if (attribute.StartsWith("P_", StringComparison.OrdinalIgnoreCase))
                            director.WriteText(attribute.Substring(2), preset.ReadText(attribute));
                    }
                    director.ActPreset = preset.EntryName;
                    return null;
                }
            }
            throw new ScriptException("Director preset '" + presetName + "' not found");
        }

        #endregion

        #region Scene

        private static HBScene Scene(ScriptContext c, object[] a)
        {
            return new HBScene(Find(c, Name(a), "Controls", "Scenes"));
        }

        private static object RunScene(ScriptContext c, object[] a)
        {
            // Sets every dimmer, relais and shutter of the scene, then runs its PrgOn.
            HBScene scene = Scene(c, a);
            foreach (HBScene.DimmerScene entry in scene.DimmerScenes)
            {
                var dimmer = new HBDimmer(entry.HouseBasePath);
                if (a.Length > 1) dimmer.ProcSpeed = Values.ToInt(a[1]);
                switch (entry.TreatAsColorType)
                {
                    case HBScene.DimmerScene.TreatColorType.Color:
                    case HBScene.DimmerScene.TreatColorType.ColorAndBrightness:
                        dimmer.ProcColorR = entry.ColorRed;
                        dimmer.ProcColorG = entry.ColorGreen;
                        dimmer.ProcColorB = entry.ColorBlue;
                        break;
                    case HBScene.DimmerScene.TreatColorType.ColorTemperature:
                    case HBScene.DimmerScene.TreatColorType.ColorTemperatureAndBrightness:
                        dimmer.ProcTemperature = entry.ColorTemperature;
                        break;
                }
                if (entry.TreatAsColorType != HBScene.DimmerScene.TreatColorType.Color
                    && entry.TreatAsColorType != HBScene.DimmerScene.TreatColorType.ColorTemperature)
                    dimmer.ProcValue = entry.Value;
            }
            foreach (HBScene.RelaisScene entry in scene.RelaisScenes)
                new HBRelais(entry.HouseBasePath).ProcValue = entry.IsOn;
            foreach (HBScene.ShutterScene entry in scene.ShutterScenes)
            {
                var shutter = new HBShutter(entry.HouseBasePath);
                shutter.ProcLamPos = entry.Blinds;
                shutter.ProcHeight = entry.Height;
            }
            ScriptEngine.RunNodeProgram(c, scene, "PrgOn");
            return null;
        }

        private static object RunSceneExt(ScriptContext c, object[] a)
        {
            // Extension "=0" turns the scene off (its off buttons): its dimmers and relais go off,
            // then its PrgOff runs; any other extension runs the scene.
            if (a.Length < 3 || Values.ToText(a[2]) != "=0") return RunScene(c, a);
            HBScene scene = Scene(c, a);
            foreach (HBScene.DimmerScene entry in scene.DimmerScenes)
            {
                var dimmer = new HBDimmer(entry.HouseBasePath);
                dimmer.ProcSpeed = Values.ToInt(a[1]);
                dimmer.ProcValue = 0;
            }
            foreach (HBScene.RelaisScene entry in scene.RelaisScenes)
                new HBRelais(entry.HouseBasePath).ProcValue = false;
            ScriptEngine.RunNodeProgram(c, scene, "PrgOff");
            return null;
        }

        private static object IsSceneActive(ScriptContext c, object[] a)
        {
            // True while every device of the scene is at its scene value, dimmers and shutters
            // within the given tolerance.
            HBScene scene = Scene(c, a);
            int tolerance = a.Length > 1 ? Values.ToInt(a[1]) : 0;
            foreach (HBScene.DimmerScene entry in scene.DimmerScenes)
            {
                if (entry.TreatAsColorType == HBScene.DimmerScene.TreatColorType.Color
                    || entry.TreatAsColorType == HBScene.DimmerScene.TreatColorType.ColorTemperature)
                    continue;
                if (Math.Abs(new HBDimmer(entry.HouseBasePath).ActValue - entry.Value) > tolerance) return false;
            }
            foreach (HBScene.RelaisScene entry in scene.RelaisScenes)
                if (new HBRelais(entry.HouseBasePath).ActValue != entry.IsOn) return false;
            foreach (HBScene.ShutterScene entry in scene.ShutterScenes)
                if (Math.Abs(new HBShutter(entry.HouseBasePath).ActHeight - entry.Height) > tolerance) return false;
            return true;
        }

        #endregion
    }
}
