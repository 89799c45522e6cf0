using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Devices;
using Xunit;

namespace ChallengerNET.Tests.IADisplays
{
    /// <summary>The wall display's configuration page (147) with its panel rows (178) in the served site.</summary>
    [Collection("Site")]
    public class ConfigIADisplayTests
    {
        private const string Node = "Sensors/IADisplays/Hall panel";
        private const string Url = "Panels/Computer/Assistants/IADisplays/ConfigIADisplay.aspx?entryname=Hall+panel";
        private readonly SiteFixture _site;

        public ConfigIADisplayTests(SiteFixture site)
        {
            _site = site;
            _site.WriteProperty(Node, "Description", "Hall");
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheDisplaysNode()
        {
            await ConfigPage.SaveName(_site, Url, "Hall panel");

            Assert.Equal("Hall panel", ConfigPage.Read(_site, Node, "Description"));
        }

        [Fact]
        public async Task SettingAPanelMakesTheDisplayShowIt()
        {
            _site.WriteProperty(Node + "/Panels/Lights", "Description", "Lights");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, Url);
            Dictionary<string, string> form = Form.Fields(page);
            Form.Click(form, Form.Name(page, "ListEntryControlPanelLights$ConfigRow$ctl00$ButtonSet$ImageButton"));

            HttpResponseMessage response = await Form.Post(client, Url, form);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("Lights", ConfigPage.Read(_site, Node, "ForceShowPanel"));
        }

        [Fact]
        public async Task AnEntryNameOutsideTheDisplaysIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Assistants/IADisplays/ConfigIADisplay.aspx?entryname=..%2F..%2FActors");

            Assert.NotEqual(HttpStatusCode.OK, response.StatusCode);
            Assert.False(System.IO.Directory.Exists(System.IO.Path.Combine(_site.DataRoot, "Actors", "Panels")));
        }
    }
}
