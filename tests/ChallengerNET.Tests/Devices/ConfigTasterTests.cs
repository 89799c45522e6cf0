using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The push-button's configuration page (065) in the served site.</summary>
    [Collection("Site")]
    public class ConfigTasterTests
    {
        private const string Node = "Sensors/Switch/Door button";
        private const string Url = "Panels/Computer/Assistants/SetTaster/ConfigTaster.aspx?entryname=Door+button";
        private readonly SiteFixture _site;

        public ConfigTasterTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNameAndTheLabelsIntoTheButtonsNode()
        {
            _site.WriteProperty(Node, "Description", "Door");
            _site.WriteProperty(Node, "Label_AltText", "old");
            _site.WriteProperty(Node, "TouchMode", "0");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, Url);
            Dictionary<string, string> form = Form.Fields(page);
            form[Form.Name(page, "TextBoxDescription")] = "Front door";
            form[Form.Name(page, "TextBoxMainText")] = "Light";
            form[Form.Name(page, "TextBoxAltText")] = "";
            form[Form.Name(page, "TouchModeDropDown")] = "1";
            Form.Click(form, Form.Name(page, "ConfigTabCommon$ButtonSave1$ImageButton"));

            HttpResponseMessage response = await Form.Post(client, Url, form);

            Assert.True(response.StatusCode == HttpStatusCode.OK, await response.Content.ReadAsStringAsync());
            Assert.Equal("Front door", ConfigPage.Read(_site, Node, "Description"));
            Assert.Equal("Light", ConfigPage.Read(_site, Node, "Label_Text"));
            Assert.Equal("1", ConfigPage.Read(_site, Node, "TouchMode"));
            // An emptied label text is deleted rather than stored empty.
            Assert.False(File.Exists(Path.Combine(_site.DataRoot, Node, "Label_AltText.txt")));
        }

        [Fact]
        public async Task AnEntryNameOutsideTheSwitchFolderIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Assistants/SetTaster/ConfigTaster.aspx?entryname=..%2FDetectors");

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.OriginalString);
        }
    }
}
