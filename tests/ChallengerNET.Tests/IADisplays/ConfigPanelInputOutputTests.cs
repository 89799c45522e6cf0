using System.IO;
using System.Net;
using System.Threading.Tasks;
using ChallengerNET.Tests.Devices;
using Xunit;

namespace ChallengerNET.Tests.IADisplays
{
    /// <summary>The configuration page of a wall display's panel, input or output (147) in the served site.</summary>
    [Collection("Site")]
    public class ConfigPanelInputOutputTests
    {
        private readonly SiteFixture _site;

        public ConfigPanelInputOutputTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoThePanelsNode()
        {
            const string node = "Sensors/IADisplays/Hall display/Panels/Panel1";
            _site.WriteProperty(node, "Description", "Panel 1");
            string path = Path.Combine(_site.DataRoot, node);

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/IADisplays/ConfigPanelInputOutput.aspx?Path=" + WebUtility.UrlEncode(path), "Hall panel", "ConfigTabGeneral");

            Assert.Equal("Hall panel", ConfigPage.Read(_site, node, "Description"));
        }
    }
}
