using System.IO;
using InterfacesAndClasses;
using Xunit;

namespace HouseBaseData.Tests
{
    /// <summary>
    /// Properties are text files in the node folder; missing or unreadable values give the default.
    /// </summary>
    public class PropertyTests
    {
        [Fact]
        public void Written_value_reads_back_without_trailing_whitespace()
        {
            using (var root = new TempRoot())
            {
                var node = new HBNode(root.Sub("Actors", "Relais", "Lamp"));
                node.WriteText("Prg_On", "Light 1 on \r\n");

                Assert.True(File.Exists(Path.Combine(node.HouseBasePath, "Prg_On.txt")));
                Assert.Equal("Light 1 on", node.ReadText("Prg_On"));
            }
        }

        [Fact]
        public void Missing_or_empty_values_give_the_defaults()
        {
            using (var root = new TempRoot())
            {
                var node = new HBNode(root.Path);
                node.WriteText("Empty", "");
                node.WriteText("Level", "high");

                Assert.Equal("x", node.ReadText("Missing", "x"));
                Assert.Equal("", node.ReadText("Empty", "x"));
                Assert.Equal("x", node.ReadText("Empty", "x", true));
                Assert.Equal(7, node.ReadIntegerText("Level", 7));
                Assert.True(node.ReadBooleanText("Missing", true));
            }
        }

        [Fact]
        public void Floats_read_with_comma_or_point()
        {
            using (var root = new TempRoot())
            {
                var node = new HBNode(root.Path);
                node.WriteText("Comma", "1,5");
                node.WriteText("Point", "2.25");

                Assert.Equal(1.5f, node.ReadFloatText("Comma", 0));
                Assert.Equal(2.25f, node.ReadFloatText("Point", 0));
            }
        }

        [Fact]
        public void Only_true_or_1_read_as_true()
        {
            using (var root = new TempRoot())
            {
                var node = new HouseBaseAccess(root.Path);
                node.WriteText("A", " TRUE ");
                node.WriteText("B", "yes");

                Assert.True(node.ReadBooleanText("A", false));
                Assert.False(node.ReadBooleanText("B", true));
                Assert.True(node.ReadBooleanText("Missing", "1"));
                Assert.False(node.ReadBooleanText("Missing", "0"));
            }
        }

        [Fact]
        public void Node_type_comes_from_the_parent_folder()
        {
            using (var root = new TempRoot())
            {
                var meteo = new HBNode(root.Sub("Sensors", "Meteo", "Outside"));
                meteo.MakePath();
                var other = new HBNode(root.Sub("Sensors", "Garden", "Outside"));
                other.MakePath();

                Assert.IsType<Sensors.HBMeteo>(HBNode.CreateCastedNode(meteo));
                Assert.Equal(Enum.HouseBaseType.Unknown, other.HouseBaseType);
            }
        }
    }
}
