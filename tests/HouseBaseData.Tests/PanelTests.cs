using System.Linq;
using HouseBaseData.Panel;
using Xunit;

namespace HouseBaseData.Tests
{
    /// <summary>
    /// A panel button's command list gives the commands its click runs.
    /// </summary>
    public class PanelTests
    {
        [Fact]
        public void A_buttons_run_function_command_passes_five_empty_arguments()
        {
            using (var root = new TempRoot())
            {
                string item = new HBPanelNodeButton(root.Sub("Objects", "Run")).GetCommandsForType("function").Single().Value;
                HBPanelNode.CreateCommandWithReturn("Morning", item, out string command, out string _);

                Assert.Equal("RunFunction \"Morning\"  ,\"\",\"\",\"\",\"\",\"\"", command);
            }
        }
    }
}
