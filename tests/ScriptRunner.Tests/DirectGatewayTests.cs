using System.IO;
using HouseBaseData;
using Xunit;

namespace ScriptRunner.Tests
{
    /// <summary>
    /// The direct gateway: scripts queue commands for an interface; values the interface receives
    /// run the change script of their address.
    /// </summary>
    public class DirectGatewayTests
    {
        [Fact]
        public void DirectGatewaySendValue_queues_commands_that_the_interface_takes_in_order()
        {
            using (var root = new TempRoot())
            {
                HBNode knx = root.Node(@"Interface/Knx1");

                Assert.Equal(string.Empty, ScriptRunnerWrapper.RunScript(root.Path, null, null,
                    "DirectGatewaySendValue \"Knx1\", \"1_2_3\", \"1\", \"BIT\"\nDirectGatewaySendValue \"Knx1\", \"\", \"ON\", \"STD\""));

                var gateway = new DirectGateway.DirectGateway(knx);
                var commands = gateway.GetAllOutCommands();
                Assert.Equal(2, commands.Count);
                Assert.Equal("1_2_3", commands[0].NodeName);
                Assert.Equal(1, commands[0].NumValue);
                Assert.Equal("BIT", commands[0].Type);
                Assert.Equal("ON", commands[1].StrValue);
                Assert.Equal(0, commands[1].NumValue);
                Assert.Empty(gateway.GetAllOutCommands());
            }
        }

        [Fact]
        public void A_received_value_is_stored_and_runs_the_change_script_of_its_address()
        {
            using (var root = new TempRoot())
            {
                HBNode knx = root.Node(@"Interface/Knx1");
                root.Node(@"Actors/Dimmer/Spot");
                Directory.CreateDirectory(Path.Combine(knx.HouseBasePath, "Etc", "DirektGateway"));
                File.WriteAllText(Path.Combine(knx.HouseBasePath, "Etc", "DirektGateway", "Prg_1_2_3.prg"),
                    "SetDimmerValue \"Spot\", VALUE * 2 + CInt(P1), 250");
                var gateway = new DirectGateway.DirectGateway(knx);

                Assert.Equal(new[] { "1_2_3" }, gateway.GetPrgNames());
                Assert.Equal(string.Empty, gateway.InNumValue("1_2_3", 50, "50", "3"));
                Assert.Equal("50", root.Read(@"Interface/Knx1/DirectGateway/Values", "1_2_3"));
                Assert.Equal("103", root.Read("Actors/Dimmer/Spot", "ProcValue"));

                // An address without a change script is only stored.
                Assert.Equal(string.Empty, gateway.InStringValue("9_9_9", 0, "hello"));
                Assert.Equal("hello", root.Read(@"Interface/Knx1/DirectGateway/Values", "9_9_9"));
            }
        }
    }
}
