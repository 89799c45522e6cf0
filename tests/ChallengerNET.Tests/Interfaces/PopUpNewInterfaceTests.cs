using System.Collections.Generic;
using System.IO;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Interfaces
{
    /// <summary>
    /// The new interface pop-up ~/Panels/Computer/Assistants/Interface/PopUpNewInterface.aspx (009):
    /// a new interface is made in Interface/ from an InterfaceComputerAssistant-* template.
    /// </summary>
    [Collection("Site")]
    public class PopUpNewInterfaceTests
    {
        private const string Page = AssistantClient.Assistants + "Interface/PopUpNewInterface.aspx";
        private readonly SiteFixture _site;

        public PopUpNewInterfaceTests(SiteFixture site)
        {
            _site = site;
            string template = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates", "InterfaceComputerAssistant-Fieldbus");
            Directory.CreateDirectory(template);
            File.WriteAllText(Path.Combine(template, "Type.txt"), "Fieldbus.Bus");
        }

        [Fact]
        public async Task ANewInterfaceIsMadeFromItsTemplate()
        {
            string answer = await new AssistantClient(_site).Click(Page, "ButtonSave$ImageButton", new Dictionary<string, string>
            {
                { "TextBoxName", "Bus line" },
                { "TextBoxDescription", "Cellar bus" },
                { "ListBoxType", "InterfaceComputerAssistant-Fieldbus" },
            });

            Assert.Contains("ConfigInterface.aspx?interface=Bus", answer);
            Assert.Equal("Fieldbus.Bus", new AssistantClient(_site).Read("Interface/Bus line", "Type"));
        }

        [Fact]
        public async Task WithoutATypeNoInterfaceIsMade()
        {
            string answer = await new AssistantClient(_site).Click(Page, "ButtonSave$ImageButton", new Dictionary<string, string>
            {
                { "TextBoxName", "Untyped bus" },
            });

            Assert.DoesNotContain("ConfigInterface.aspx", answer);
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Interface", "Untyped bus")));
        }

        [Fact]
        public async Task ATakenNameIsRefused()
        {
            _site.WriteProperty("Interface/Taken bus", "Type", "KNX.Falcon");

            string answer = await new AssistantClient(_site).Click(Page, "ButtonSave$ImageButton", new Dictionary<string, string>
            {
                { "TextBoxName", "Taken bus" },
                { "ListBoxType", "InterfaceComputerAssistant-Fieldbus" },
            });

            Assert.DoesNotContain("ConfigInterface.aspx", answer);
            Assert.False(File.Exists(Path.Combine(_site.DataRoot, "Interface", "Taken bus", "Description.txt")));
        }
    }
}
