using System.Drawing;
using System.IO;
using System.Linq;
using InterfacesAndClasses;
using Xunit;

namespace HouseBaseData.Tests
{
    /// <summary>
    /// HouseBaseAccess is the node access of the desktop and web parts over the same file store.
    /// </summary>
    public class HouseBaseAccessTests
    {
        [Fact]
        public void Position_is_kept_in_PosX_and_PosY()
        {
            using (var root = new TempRoot())
            {
                var node = new HouseBaseAccess(root.Sub("Lamp"));
                Assert.Equal(Point.Empty, node.ReadPosXY());

                node.WritePosXY(new Point(120, 45));

                Assert.Equal("120", node.ReadText("PosX"));
                Assert.Equal(new Point(120, 45), new HouseBaseAccess(node.HauseBasePath).ReadPosXY());
            }
        }

        [Fact]
        public void Description_file_is_read_with_its_options()
        {
            using (var root = new TempRoot())
            {
                var node = new HouseBaseAccess(root.Path);
                File.WriteAllLines(Path.Combine(root.Path, "ValveSave.txt.desc"), new[]
                {
                    "Desc=Valve protection",
                    "Prg = False",
                    "Color = Y",
                    "ConfigPageEntry=Valve",
                    "Option=True=Protection on",
                    "Option=False=Protection off",
                    ""
                });

                var desc = node.ReadDescription("ValveSave.txt");

                Assert.Equal("Valve protection", desc.Description);
                Assert.Equal("Valve protection", desc.LongDescription);
                Assert.False(desc.IsPrg);
                Assert.Equal("Y", desc.ColorKey);
                Assert.Equal("Valve", desc.ConfigPageEntry);
                Assert.True(desc.HasOption());
                Assert.Equal(new[] { "True", "False" }, desc.Options.Select(o => o.Key));
                Assert.Equal("Protection off", desc.Options[1].Description);
                Assert.Null(node.ReadDescription("Other.txt").Description);
            }
        }

        [Fact]
        public void CheckAndMake_creates_the_folder_and_its_parents_only_when_asked()
        {
            using (var root = new TempRoot())
            {
                HouseBaseAccess.CheckAndMake(root.Sub("System", "RemoteSupport"), false);
                Assert.False(Directory.Exists(root.Sub("System")));

                HouseBaseAccess.CheckAndMake(root.Sub("System", "RemoteSupport"), true);
                Assert.True(Directory.Exists(root.Sub("System", "RemoteSupport")));
            }
        }

        [Fact]
        public void A_leading_backslash_reads_the_elements_Style_subfolder()
        {
            using (var root = new TempRoot())
            {
                var element = new HouseBaseAccess(root.Sub("Panels", "PC_Web", "Hall", "Grid", "1.1"));
                new HouseBaseAccess(Path.Combine(element.HauseBasePath, "Style")).WriteText("ButtonWidth", "140");

                Assert.Equal("140", element.ReadText(@"\Style\ButtonWidth", "60"));
                Assert.True(element.ExistsText(@"\Style\ButtonWidth"));
            }
        }

        [Fact]
        public void A_leading_backslash_writes_into_the_elements_Style_subfolder_and_creates_it()
        {
            using (var root = new TempRoot())
            {
                var element = new HouseBaseAccess(root.Sub("Panels", "PC_Web", "Hall", "Objects", "1"));
                element.WriteText("Type", "Label");

                element.WriteText(@"\Style\LabelWidth", "100");

                Assert.Equal("100", new HouseBaseAccess(Path.Combine(element.HauseBasePath, "Style")).ReadText("LabelWidth"));
            }
        }

        [Fact]
        public void MakeTemplate_copies_the_node()
        {
            using (var root = new TempRoot())
            {
                var node = new HouseBaseAccess(root.Sub("Actors", "Lamp"));
                node.WriteText("Unit", "%");
                new HouseBaseAccess(Path.Combine(node.HauseBasePath, "Presets")).WriteText("Night", "10");

                node.MakeTemplate(root.Sub("Templates", "Actors.Lamp"));

                var template = new HouseBaseAccess(root.Sub("Templates", "Actors.Lamp"));
                Assert.Equal("%", template.ReadText("Unit"));
                Assert.Equal("10", new HouseBaseAccess(Path.Combine(template.HauseBasePath, "Presets")).ReadText("Night"));
            }
        }
    }
}
