using HouseBaseData;
using Xunit;

// Some HouseBaseData lookups (a scene's dimmers) read the program's data root, which the scene
// test sets; the tests therefore run one after the other.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace ScriptRunner.Tests
{
    /// <summary>
    /// Each device call writes its set values into the device's node; Get* read the reported
    /// Act* values.
    /// </summary>
    public class DeviceTests
    {
        private static string Run(TempRoot root, string script)
        {
            return ScriptRunnerWrapper.RunScript(root.Path, null, null, script);
        }

        [Fact]
        public void Relais_calls_set_ProcValue_and_GetRelaisValue_reads_ActValue()
        {
            using (var root = new TempRoot())
            {
                root.Node(@"Actors/Relais/Lamp", "ActValue", "1");
                root.Node(@"Actors/Relais/Fan", "ActValue", "0", "InGroups", "Kitchen;");

                Assert.Equal(string.Empty, Run(root, "RelaisOn \"lamp\""));
                Assert.Equal("1", root.Read("Actors/Relais/Lamp", "ProcValue"));
                Assert.Equal(string.Empty, Run(root, "ToggleRelais(\"Lamp\")\nRelaisGroupOn \"Kitchen\""));
                Assert.Equal("0", root.Read("Actors/Relais/Lamp", "ProcValue"));
                Assert.Equal("1", root.Read("Actors/Relais/Fan", "ProcValue"));
                Assert.True(ScriptRunnerWrapper.EvalBool(root.Path, "GetRelaisValue(\"Lamp\") = 1 And GetRelaisValue(\"Fan\") = 0"));
                Assert.Contains("'Nope' not found", Run(root, "RelaisOff \"Nope\""));
            }
        }

        [Fact]
        public void Dimmer_calls_set_value_speed_and_color()
        {
            using (var root = new TempRoot())
            {
                root.Node(@"Actors/Dimmer/Spot", "ActValue", "0", "LastOnValue", "90");

                Assert.Equal(string.Empty, Run(root, "SetDimmerValue \"Spot\", 128, 300"));
                Assert.Equal("128", root.Read("Actors/Dimmer/Spot", "ProcValue"));
                Assert.Equal("300", root.Read("Actors/Dimmer/Spot", "ProcSpeed"));
                Assert.Equal(string.Empty, Run(root, "ToggleDimmerX \"Spot\", 250"));
                Assert.Equal("90", root.Read("Actors/Dimmer/Spot", "ProcValue"));
                Assert.Equal(string.Empty, Run(root, "DimmerRGBFarbe \"Spot\", 10, 20, 30, 250 : SetDimmerColorTemperature \"Spot\", 3000"));
                Assert.Equal("20", root.Read("Actors/Dimmer/Spot", "ProcColorG"));
                Assert.Equal("3000", root.Read("Actors/Dimmer/Spot", "ProcTemperature"));
                Assert.Equal(string.Empty, Run(root, "DimmerOff \"Spot\", 250"));
                Assert.Equal("0", root.Read("Actors/Dimmer/Spot", "ProcValue"));
            }
        }

        [Fact]
        public void Shutter_calls_set_height_and_slats_and_stop()
        {
            using (var root = new TempRoot())
            {
                root.Node(@"Actors/Shutter/Blind", "Direction", "--", "LastDirection", "UP");

                Assert.Equal(string.Empty, Run(root, "SetShutterValue \"Blind\", 100, -1"));
                Assert.Equal("100", root.Read("Actors/Shutter/Blind", "ProcHeight"));
                Assert.Equal(string.Empty, root.Read("Actors/Shutter/Blind", "ProcLamPos"));
                // Standing after an upward run: the tri-state button runs it down.
                Assert.Equal(string.Empty, Run(root, "ShutterTriState \"Blind\", \"\""));
                Assert.Equal("0", root.Read("Actors/Shutter/Blind", "ProcHeight"));
                Assert.Equal("0", root.Read("Actors/Shutter/Blind", "ProcLamPos"));
                // Moving: up/stop stops it.
                root.Node(@"Actors/Shutter/Blind", "Direction", "DN");
                Assert.Equal(string.Empty, Run(root, "ShutterUpStop \"Blind\", \"\", False"));
                Assert.Equal("-1", root.Read("Actors/Shutter/Blind", "ProcHeight"));
                Assert.Equal(string.Empty, Run(root, "ShutterUp \"Blind\""));
                Assert.Equal("255", root.Read("Actors/Shutter/Blind", "ProcLamPos"));
            }
        }

        [Fact]
        public void Director_value_and_preset()
        {
            using (var root = new TempRoot())
            {
                root.Node(@"Actors/Directors/Heating");
                root.Node(@"Actors/Directors/Heating/Presets/Night", "P_ProcValue", "17.5");

                Assert.Equal(string.Empty, Run(root, "SetDirectorValue \"Heating\", 21"));
                Assert.Equal("21", root.Read("Actors/Directors/Heating", "ProcValue"));
                Assert.Equal(string.Empty, Run(root, "SetDirectorPreset \"Night\""));
                Assert.Equal("17.5", root.Read("Actors/Directors/Heating", "ProcValue"));
                Assert.Equal("Night", root.Read("Actors/Directors/Heating", "ActPreset"));
            }
        }

        [Fact]
        public void RunScene_sets_its_devices_and_runs_PrgOn_and_IsSceneActive_compares_them()
        {
            using (var root = new TempRoot())
            {
                root.Node(@"Actors/Dimmer/Spot", "ActValue", "0");
                root.Node(@"Actors/Relais/Lamp", "ActValue", "0");
                root.Node(@"Actors/Shutter/Blind", "ActHeight", "0");
                root.Node(@"Controls/Scenes/Evening", "DimmerValues", "Spot=100", "RelaisValues", "Lamp=1",
                    "ShutterValues", "Blind=0=20", "PrgOn", "SetStatus \"Mode\", \"Evening\"");
                root.Node(@"Controls/Status/Mode");
                HouseBaseData.GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    Assert.False(ScriptRunnerWrapper.EvalBool(root.Path, "IsSceneActive (\"Evening\", 10, \"\")"));
                    Assert.Equal(string.Empty, Run(root, "RunScene \"Evening\", 250"));
                    Assert.Equal("100", root.Read("Actors/Dimmer/Spot", "ProcValue"));
                    Assert.Equal("1", root.Read("Actors/Relais/Lamp", "ProcValue"));
                    Assert.Equal("20", root.Read("Actors/Shutter/Blind", "ProcLamPos"));
                    Assert.Equal("Evening", root.Read("Controls/Status/Mode", "ProcStatus"));

                    // The devices report the new state.
                    root.Node(@"Actors/Dimmer/Spot", "ActValue", "95");
                    root.Node(@"Actors/Relais/Lamp", "ActValue", "1");
                    Assert.True(ScriptRunnerWrapper.EvalBool(root.Path, "IsSceneActive (\"Evening\", 10, \"\")"));
                }
                finally
                {
                    HouseBaseData.GlobalParameters.HouseBaseRoot = null;
                }
            }
        }

        [Fact]
        public void RunSceneExt_with_0_turns_the_scene_off_and_runs_PrgOff()
        {
            using (var root = new TempRoot())
            {
                root.Node(@"Actors/Dimmer/Spot", "ProcValue", "100");
                root.Node(@"Actors/Relais/Lamp", "ProcValue", "1");
                root.Node(@"Controls/Scenes/Evening", "DimmerValues", "Spot=100", "RelaisValues", "Lamp=1",
                    "PrgOff", "SetStatus \"Mode\", \"Off\"");
                root.Node(@"Controls/Status/Mode");
                HouseBaseData.GlobalParameters.HouseBaseRoot = root.Path;
                try
                {
                    Assert.Equal(string.Empty, Run(root, "RunSceneExt \"Evening\", 250, \"=0\""));
                    Assert.Equal("0", root.Read("Actors/Dimmer/Spot", "ProcValue"));
                    Assert.Equal("0", root.Read("Actors/Relais/Lamp", "ProcValue"));
                    Assert.Equal("Off", root.Read("Controls/Status/Mode", "ProcStatus"));
                }
                finally
                {
                    HouseBaseData.GlobalParameters.HouseBaseRoot = null;
                }
            }
        }

        [Fact]
        public void WakeUp_off_and_snooze_run_their_programs()
        {
            using (var root = new TempRoot())
            {
                root.Node(@"Controls/WakeUpCalls/Morning", "Prg_Off", "RelaisOff \"Radio\"", "Prg_Snooze", "RelaisOff \"Lamp\"");
                root.Node(@"Actors/Relais/Radio");
                root.Node(@"Actors/Relais/Lamp");

                Assert.Equal(string.Empty, Run(root, "WakeUpSnooze \"Morning\", 9"));
                Assert.Equal("9", root.Read("Controls/WakeUpCalls/Morning", "Snooze"));
                Assert.Equal("0", root.Read("Actors/Relais/Lamp", "ProcValue"));
                Assert.Equal(string.Empty, Run(root, "WakeUpOff \"Morning\""));
                Assert.Equal("True", root.Read("Controls/WakeUpCalls/Morning", "Off"));
                Assert.Equal("0", root.Read("Controls/WakeUpCalls/Morning", "Snooze"));
                Assert.Equal("0", root.Read("Actors/Relais/Radio", "ProcValue"));
            }
        }

        [Fact]
        public void RunScript_runs_the_program_stored_in_a_node_attribute()
        {
            using (var root = new TempRoot())
            {
                root.Node(@"Actors/Relais/Lamp");
                HBNode button = root.Node(@"Panels/Main/Button1", "PrgClick", "If VALUE > 0 Then RelaisOn \"Lamp\" Else RelaisOff \"Lamp\"");

                Assert.Equal(string.Empty, ScriptRunnerWrapper.RunScript(root.Path, button, "PrgClick", null, null, 1));
                Assert.Equal("1", root.Read("Actors/Relais/Lamp", "ProcValue"));
            }
        }
    }
}
