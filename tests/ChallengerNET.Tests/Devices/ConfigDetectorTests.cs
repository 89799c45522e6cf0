using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The detector's configuration page (168) in the served site.</summary>
    [Collection("Site")]
    public class ConfigDetectorTests
    {
        private const string Node = "Sensors/Detectors/Hall motion";
        private const string Url = "Panels/Computer/Assistants/SetDetector/ConfigDetector.aspx?entryname=Hall+motion";
        private readonly SiteFixture _site;

        public ConfigDetectorTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNameAndTheDetectorsOwnKeysIntoItsNode()
        {
            _site.WriteProperty(Node, "Description", "Hall");
            _site.WriteProperty(Node, "Invert", "true");
            _site.WriteProperty(Node, "InputMode", "3");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, Url);
            Dictionary<string, string> form = Form.Fields(page);
            form[Form.Name(page, "TextBoxDescription")] = "Hall sensor";
            form[Form.Name(page, "ListBoxInputMode")] = "5";
            Form.Click(form, Form.Name(page, "ConfigTabCommon$ButtonSave1$ImageButton"));

            HttpResponseMessage response = await Form.Post(client, Url, form);

            Assert.True(response.StatusCode == HttpStatusCode.OK, await response.Content.ReadAsStringAsync());
            Assert.Equal("Hall sensor", ConfigPage.Read(_site, Node, "Description"));
            Assert.Equal("5", ConfigPage.Read(_site, Node, "InputMode"));
            // The check box shows the stored value negated (unchecked) and saves it negated back.
            Assert.Equal("True", ConfigPage.Read(_site, Node, "Invert"));
        }

        [Fact]
        public async Task ConnectingToAnAlarmZoneAddsTheSectionAndItsCommandsToTheDetectorsPrograms()
        {
            const string node = "Sensors/Detectors/Door contact";
            const string url = "Panels/Computer/Assistants/SetDetector/ConfigDetector.aspx?entryname=Door+contact";
            _site.WriteProperty(node, "Description", "Door");
            _site.WriteProperty("Controls/AlarmZones/Ground floor", "Description", "Ground floor");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, url);
            Dictionary<string, string> form = Form.Fields(page);
            form[Form.Name(page, "ListBoxAlarmZones")] = "Ground floor";
            Form.Click(form, Form.Name(page, "ConnectToAlarmZone$ButtonConnect$ImageButton"));

            HttpResponseMessage response = await Form.Post(client, url, form);

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.Equal("AlarmSectionSet \"Ground floor\", \"Detector_Door contact\", 1", ConfigPage.Read(_site, node, "Prg_On"));
            Assert.Equal("AlarmSectionSet \"Ground floor\", \"Detector_Door contact\", 0", ConfigPage.Read(_site, node, "Prg_Off"));
            Assert.True(System.IO.Directory.Exists(System.IO.Path.Combine(_site.DataRoot, "Controls/AlarmZones/Ground floor/Sections/Detector_Door contact")));
            // Once connected, the page shows that instead of the choice.
            Assert.DoesNotContain("ListBoxAlarmZones", await client.GetStringAsync(url));
        }

        [Fact]
        public async Task AnEntryNameOutsideTheDetectorsFolderIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Assistants/SetDetector/ConfigDetector.aspx?entryname=..%2F..%2FSystem");

            // The page throws; the site sends the browser to its error page.
            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.OriginalString);
        }
    }
}
