using System.Linq;
using InterfacesAndClasses2.ScriptRunner;
using Xunit;

namespace ScriptRunner.Tests
{
    /// <summary>
    /// The assistant's choice lists from the data root.
    /// </summary>
    public class ScriptHelperTests
    {
        [Fact]
        public void Choice_lists_come_from_nodes_properties_and_list_properties()
        {
            using (var root = new TempRoot())
            {
                root.Node("Actors/Relais/b");
                root.Node("Actors/Relais/A", "InGroups", "Kitchen;Garden;", "Description", "x");

                Assert.Equal(new[] { "A", "b" }, ScriptHelper.GetDirsFromLocation(root.Path + "/Actors/Relais", "*").Select(i => i.Value));
                Assert.Equal(new[] { "Description", "InGroups" }, ScriptHelper.GetFilesFromLocation(root.Path + "/Actors/Relais/A", "*.txt", true).Select(i => i.Text));
                Assert.Equal(new[] { "Kitchen", "Garden" }, ScriptHelper.GetValuesFromFile(root.Path + "/Actors/Relais/A", "InGroups.txt").Select(i => i.Value));
                Assert.Empty(ScriptHelper.GetDirsFromLocation(root.Path + "/Missing", "*"));
            }
        }
    }
}
