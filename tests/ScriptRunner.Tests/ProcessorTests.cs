using Xunit;

namespace ScriptRunner.Tests
{
    /// <summary>
    /// ProceedProcessor, which the processor pages' Execute buttons send: the processor's program
    /// runs with its parameters, and its run is recorded.
    /// </summary>
    public class ProcessorTests
    {
        [Fact]
        public void ProceedProcessor_runs_the_processors_program_with_its_parameters()
        {
            using (var root = new TempRoot())
            {
                root.Node("Actors/Relais/Porch", "ActValue", "0");
                root.Node("Controls/Processors/Night", "Prg", "If P1 = \"on\" Then RelaisOn P2", "Par1_Value", "on", "Par2_Value", "Porch");

                Assert.Equal(string.Empty, ScriptRunnerWrapper.RunScript(root.Path, null, null, "ProceedProcessor \"Night\""));

                Assert.Equal("1", root.Read("Actors/Relais/Porch", "ProcValue"));
                Assert.NotEqual(string.Empty, root.Read("Controls/Processors/Night", "LastRun"));
            }
        }

        [Fact]
        public void A_failing_program_is_recorded_as_the_processors_last_result()
        {
            using (var root = new TempRoot())
            {
                root.Node("Controls/Processors/Broken", "Prg", "RelaisOn \"Nowhere\"");

                Assert.Contains("'Nowhere' not found", ScriptRunnerWrapper.RunScript(root.Path, null, null, "ProceedProcessor \"Broken\""));

                Assert.Contains("'Nowhere' not found", root.Read("Controls/Processors/Broken", "LastRun_Result"));
            }
        }
    }
}
