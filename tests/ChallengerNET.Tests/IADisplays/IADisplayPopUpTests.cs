using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Devices;
using Xunit;

namespace ChallengerNET.Tests.IADisplays
{
    /// <summary>The wall display's pop-up and its new-input pop-up (147) in the served site.</summary>
    [Collection("Site")]
    public class IADisplayPopUpTests
    {
        private const string NewUrl = "Panels/Computer/Assistants/IADisplays/PopUpNew.aspx?iadisplay=Hall+panel&postbackid=x&displayname=Input&subtype=Inputs";
        private readonly SiteFixture _site;

        public IADisplayPopUpTests(SiteFixture site)
        {
            _site = site;
            _site.WriteProperty("Sensors/IADisplays/Hall panel", "Description", "Hall panel");
            _site.WriteProperty("Sensors/IADisplays/Hall panel", "Type", "Touch7");
            string templates = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates");
            Directory.CreateDirectory(Path.Combine(templates, "Sensors.IADisplays.%.Inputs.Key"));
            Directory.CreateDirectory(Path.Combine(templates, "Sensors.IADisplays.%.Inputs.Wheel"));
            File.WriteAllText(Path.Combine(templates, "Sensors.IADisplays.%.Inputs.Wheel", "TemplateType.txt"), "Touch10");
        }

        [Fact]
        public async Task ThePopUpShowsThePreviewAndLeadsToTheConfiguration()
        {
            File.WriteAllBytes(Path.Combine(_site.DataRoot, "Sensors/IADisplays/Hall panel/Preview.jpg"), new byte[] { 1 });
            const string url = "Panels/Computer/Assistants/IADisplays/PopUpIADisplay.aspx?path=%5CSensors%5CIADisplays%5CHall+panel";
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, url);
            Assert.Contains("display:", page);
            Dictionary<string, string> form = Form.Fields(page);
            Form.Click(form, Form.Name(page, "ButtonCfg$ImageButton"));

            HttpResponseMessage response = await Form.Post(client, url, form);

            Assert.Contains("IADisplays/ConfigIADisplay.aspx?entryname=Hall+panel", await response.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task ANewInputIsMadeFromATemplateOfTheDisplaysType()
        {
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, NewUrl);
            // The wheel's template serves another display type.
            Assert.DoesNotContain("Inputs.Wheel", page);
            Dictionary<string, string> form = Form.Fields(page);
            form[Form.Name(page, "TextBoxName")] = "Key1";
            form[Form.Name(page, "TextBoxDescription")] = "Door key";
            form[Form.Name(page, "ListBoxTemplates")] = "Sensors.IADisplays.%.Inputs.Key";
            Form.Click(form, Form.Name(page, "ButtonSave$ImageButton"));

            HttpResponseMessage response = await Form.Post(client, NewUrl, form);

            Assert.Contains("parent.hidePopUp(); var btn", await response.Content.ReadAsStringAsync());
            Assert.Equal("Door key", File.ReadAllText(Path.Combine(_site.DataRoot, "Sensors/IADisplays/Hall panel/Inputs/Key1/Description.txt")).Trim('\uFEFF', ' ', '\r', '\n'));
        }

        [Fact]
        public async Task ANewInputWithNeitherTemplateNorCopyIsRefused()
        {
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, NewUrl);
            Dictionary<string, string> form = Form.Fields(page);
            form[Form.Name(page, "TextBoxName")] = "Key2";
            Form.Click(form, Form.Name(page, "ButtonSave$ImageButton"));

            HttpResponseMessage response = await Form.Post(client, NewUrl, form);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.DoesNotContain("parent.hidePopUp(); var btn", await response.Content.ReadAsStringAsync());
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Sensors/IADisplays/Hall panel/Inputs/Key2")));
        }
    }
}
