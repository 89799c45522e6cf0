using System.IO;
using Xunit;

namespace HouseBaseData.Tests
{
    /// <summary>
    /// New nodes are made by copying a template folder into the data root.
    /// </summary>
    public class TemplateTests
    {
        [Fact]
        public void Template_is_copied_without_its_dollar_entries()
        {
            using (var root = new TempRoot())
            {
                var template = new HBNode(root.Sub("Templates", "Dimmer"));
                template.WriteText("MaxValue", "100");
                template.WriteText("$Dir", "template only");
                template.GetSubNode("Presets").WriteText("Night", "10");
                template.GetSubNode("$Help").WriteText("Text", "template only");

                var node = HBNode.InstantiateFromTemplate(template.HouseBasePath, root.Sub("Actors", "Dimmers", "Hall"), "Hall light");

                Assert.Equal("100", node.ReadText("MaxValue"));
                Assert.Equal("10", node.GetSubNode("Presets").ReadText("Night"));
                Assert.False(node.ExistsText("$Dir"));
                Assert.False(node.HasSubNode("$Help"));
                Assert.Throws<IOException>(() => HBNode.InstantiateFromTemplate(template.HouseBasePath, node.HouseBasePath));
            }
        }

        [Fact]
        public void HouseBaseNode_template_leaves_out_R_entries_and_records_its_origin()
        {
            using (var root = new TempRoot())
            {
                var template = new HouseBaseNode(root.Sub("Templates", "Relais"));
                template.WriteText("Prg_On", "on");
                template.WriteText("R_Counter", "5");
                // A template holds its define and setup folders, which the copy keeps.
                template.GetSubFolder("define").WriteText("Type", "Relais");
                template.GetSubFolder("setup").WriteText("desc", "");

                var node = HouseBaseNode.InstantiateFromTemplate(template.HouseBasePath, root.Sub("Actors", "Relais", "Pump"), "Pump");

                Assert.Equal("on", node.ReadText("Prg_On"));
                Assert.False(node.ExistsText("R_Counter"));
                Assert.Equal("Relais", node.ReadText(@"define\TemplateOrigin"));
                Assert.Equal("Pump", node.ReadText(@"setup\desc"));
            }
        }
    }
}
