using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The service-control list and its new-entry pop-up (154) in the served site.</summary>
    [Collection("Site")]
    public class DeviceControlTests
    {
        private const string NewUrl = "Panels/Computer/Assistants/DeviceControl/PopUpNewDeviceControl.aspx";
        private readonly SiteFixture _site;

        public DeviceControlTests(SiteFixture site)
        {
            _site = site;
            string template = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates", "Actors.DeviceControls.Media server");
            Directory.CreateDirectory(template);
            File.WriteAllText(Path.Combine(template, "Command.txt"), "");
        }

        [Fact]
        public async Task TheNewEntryIsMadeFromTheChosenTemplateAndOpened()
        {
            HttpResponseMessage response = await Create("Player", "Living room player");

            string answer = await response.Content.ReadAsStringAsync();
            Assert.Contains("DeviceControls.aspx?devicecontrol=Player", answer);
            Assert.Equal("Living room player", File.ReadAllText(Path.Combine(_site.DataRoot, "Actors/DeviceControls/Player/Description.txt")).Trim('\uFEFF', ' ', '\r', '\n'));
            Assert.True(File.Exists(Path.Combine(_site.DataRoot, "Actors/DeviceControls/Player/Command.txt")));
        }

        [Fact]
        public async Task ANameThatIsTakenIsRefused()
        {
            _site.WriteProperty("Actors/DeviceControls/Server", "Description", "Kept");

            HttpResponseMessage response = await Create("Server", "Other");

            Assert.DoesNotContain("devicecontrol=Server", await response.Content.ReadAsStringAsync());
            Assert.Equal("Kept", File.ReadAllText(Path.Combine(_site.DataRoot, "Actors/DeviceControls/Server/Description.txt")));
        }

        [Fact]
        public async Task TheListIsClosedToTheFreeVersion()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Assistants/DeviceControl/DeviceControls.aspx");

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.OriginalString);
        }

        private async Task<HttpResponseMessage> Create(string name, string description)
        {
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, NewUrl);
            Dictionary<string, string> form = Form.Fields(page);
            form[Form.Name(page, "TextBoxName")] = name;
            form[Form.Name(page, "TextBoxDescription")] = description;
            // The sample's templates are offered too: this test's is chosen.
            form[Form.Name(page, "ListBoxType")] = Regex.Match(page, "<option value=\"([^\"]*Actors.DeviceControls.Media server)\"").Groups[1].Value;
            Form.Click(form, Form.Name(page, "ButtonSave$ImageButton"));
            HttpResponseMessage response = await Form.Post(client, NewUrl, form);
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            return response;
        }
    }
}
