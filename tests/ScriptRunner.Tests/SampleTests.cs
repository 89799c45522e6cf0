using System;
using System.IO;
using HouseBaseData;
using Xunit;

namespace ScriptRunner.Tests
{
    /// <summary>
    /// The sample in SampleData/HouseBase: the switch's program switches the relay and dims the
    /// dimmer; the indicator's rule follows what the devices report. Run on a copy.
    /// </summary>
    public class SampleTests
    {
        private static void CopySample(string relativePath, TempRoot root)
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!Directory.Exists(Path.Combine(dir, "SampleData")))
                dir = Path.GetDirectoryName(dir);
            string source = Path.Combine(dir, "SampleData", "HouseBase", relativePath);
            string target = Path.Combine(root.Path, relativePath);
            Directory.CreateDirectory(target);
            foreach (string file in Directory.GetFiles(source))
                File.Copy(file, Path.Combine(target, Path.GetFileName(file)));
        }

        [Fact]
        public void The_sample_switch_program_switches_the_relay_and_dims_the_dimmer_and_the_rule_follows()
        {
            using (var root = new TempRoot())
            {
                foreach (string node in new[] { "Actors/Relais/SampleRelais", "Actors/Dimmer/SampleDimmer", "Sensors/Switch/SampleSwitch", "Actors/Indicators/SampleIndicator" })
                    CopySample(node, root);
                string rule = root.Read("Actors/Indicators/SampleIndicator", "Rule");
                Assert.False(ScriptRunnerWrapper.EvalBool(root.Path, rule));

                var sampleSwitch = new HBNode(Path.Combine(root.Path, "Sensors", "Switch", "SampleSwitch"));
                Assert.Equal(string.Empty, ScriptRunnerWrapper.RunScript(root.Path, sampleSwitch, "Prg_Short"));
                Assert.Equal("1", root.Read("Actors/Relais/SampleRelais", "ProcValue"));
                Assert.Equal("128", root.Read("Actors/Dimmer/SampleDimmer", "ProcValue"));
                Assert.Equal("250", root.Read("Actors/Dimmer/SampleDimmer", "ProcSpeed"));

                // The interface switches the devices and reports their state.
                root.Node("Actors/Relais/SampleRelais", "ActValue", "1");
                root.Node("Actors/Dimmer/SampleDimmer", "ActValue", "128");
                Assert.True(ScriptRunnerWrapper.EvalBool(root.Path, rule));
            }
        }

        [Fact]
        public void The_engine_serves_InterfacesAndClasses_through_IScriptRunner()
        {
            using (var root = new TempRoot())
            {
                CopySample("Actors/Relais/SampleRelais", root);
                HBNode trigger = root.Node("Controls/Triggers/Warm", "Prg", "If VALUE > 25 Then RelaisOn \"SampleRelais\"");
                InterfacesAndClasses.IScriptRunner runner = new ScriptRunnerService();

                // As Trigger_Control calls it: the rule with the measured value, then the trigger's Prg.
                Assert.True(runner.EvalInternal(root.Path, "VALUE > 25", null, 26.5, null, null, null, null, null, null, null, null, null));
                Assert.False(runner.EvalInternal(root.Path, "VALUE > 25", null, 20, null, null, null, null, null, null, null, null, null));
                runner.RunScriptInternal(root.Path, trigger, "Prg", null, null, 26.5, null, null, null, null, null, null, null, null, null);
                Assert.Equal("1", root.Read("Actors/Relais/SampleRelais", "ProcValue"));
            }
        }

        [Fact]
        public void InterfacesAndClasses_ScriptRunner_hands_runs_and_evaluations_on_to_the_engine()
        {
            using (var root = new TempRoot())
            {
                CopySample("Actors/Dimmer/SampleDimmer", root);
                InterfacesAndClasses.GlobalParameters.ScriptRunner = new ScriptRunnerService();
                var runner = new InterfacesAndClasses.ScriptRunner();
                runner.SetHBRoot(root.Path);
                runner.Value = 3;

                runner.RunScript("SetDimmerValue \"SampleDimmer\", VALUE * 10, 250");
                runner.DimmerRGBFarbe("SampleDimmer", 1, 2, 3, 250);
                Assert.Equal("30", root.Read("Actors/Dimmer/SampleDimmer", "ProcValue"));
                Assert.Equal("3", root.Read("Actors/Dimmer/SampleDimmer", "ProcColorB"));
                Assert.Equal(4.5, runner.Eval("VALUE * 1.5"));
                Assert.Equal(true, runner.EvalLT("GetDimmerValue(\"SampleDimmer\") = 0"));
                // Not an expression: the text itself.
                Assert.Equal("button", runner.EvalLT("button"));
                Assert.NotEmpty(runner.LTError);
            }
        }
    }
}
