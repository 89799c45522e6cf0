using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// A new element placed on a map, ~/Panels/Computer/Map/CreateNewElement.aspx in the served site: the device
    /// is made from its template at the map position and its configuration page follows; an empty name is
    /// refused.
    /// </summary>
    [Collection("Site")]
    public class CreateNewElementTests
    {
        private const string Page = "Panels/Computer/Map/CreateNewElement.aspx?map=SampleMap&x=40&y=50";
        private const string Prefix = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ctl00$";

        private readonly SiteFixture _site;

        public CreateNewElementTests(SiteFixture site)
        {
            _site = site;
            // The templates stand beside the data root (Visi2Helper.TemplatePath).
            string templates = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates", "Actors.Relais.Relay");
            Directory.CreateDirectory(templates);
            foreach (string file in Directory.GetFiles(Path.Combine(Repo(), "SampleData", "Templates", "Actors.Relais.Relay")))
            {
                File.Copy(file, Path.Combine(templates, Path.GetFileName(file)), true);
            }
        }

        [Fact]
        public async Task ANewDeviceStandsOnTheMap()
        {
            HttpResponseMessage response = await Save("NewLamp");

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.Contains("SetRelais/ConfigRelais.aspx?entryname=NewLamp", response.Headers.Location.OriginalString);
            string lamp = Path.Combine(_site.DataRoot, "Actors", "Relais", "NewLamp");
            Assert.Equal("SampleMap", File.ReadAllText(Path.Combine(lamp, "PosP.txt")).Trim('\uFEFF'));
            Assert.Equal("40", File.ReadAllText(Path.Combine(lamp, "PosX.txt")).Trim('\uFEFF'));
            Assert.Equal("Actors.Relais.Relay", File.ReadAllText(Path.Combine(lamp, "Template.txt")).Trim('\uFEFF'));
        }

        [Fact]
        public async Task AnEmptyNameIsRefused()
        {
            HttpResponseMessage response = await Save(string.Empty);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("cvNodeName\" style=\"color:Red;\"", await response.Content.ReadAsStringAsync());
        }

        private async Task<HttpResponseMessage> Save(string name)
        {
            HttpClient client = _site.NewClient();
            string form = await client.GetStringAsync(Page);
            // The relay is chosen in the device list first (its templates come with the postback), as a user does:
            // other device kinds with templates may come before it.
            string device = Prefix + "ctl01$ctl02$ctl00$ListBoxDevice";
            form = await (await client.PostAsync(Page, new FormUrlEncodedContent(new Dictionary<string, string>
            {
                ["__EVENTTARGET"] = device,
                [Prefix + "ctl01$ctl01$ctl00$ListBoxCategory"] = "Actors",
                [device] = "Relais",
                ["__VIEWSTATE"] = Regex.Match(form, "id=\"__VIEWSTATE\" value=\"([^\"]*)\"").Groups[1].Value,
                ["__EVENTVALIDATION"] = Regex.Match(form, "id=\"__EVENTVALIDATION\" value=\"([^\"]*)\"").Groups[1].Value,
            }))).Content.ReadAsStringAsync();
            var fields = new Dictionary<string, string>
            {
                [Prefix + "ctl01$ctl00$ctl00$TextBoxPosP"] = "SampleMap",
                [Prefix + "ctl01$ConfigRowPosition$ctl00$ConfigSubRowPosX$ctl00$TextBoxPosX"] = "40",
                [Prefix + "ctl01$ConfigRowPosition$ctl00$ConfigSubRowPosY$ctl00$TextBoxPosY"] = "50",
                [Prefix + "ctl01$ctl01$ctl00$ListBoxCategory"] = "Actors",
                [device] = "Relais",
                [Prefix + "ctl01$ctl03$ctl00$ListBoxTemplate"] = "Actors.Relais.Relay",
                [Prefix + "ctl01$ctl04$ctl00$TextBoxNodeName"] = name,
                [Prefix + "ctl01$ctl05$ctl00$TextBoxDescription"] = "New lamp",
                [Prefix + "ctl01$ConfigRowInterface$ctl00$ListBoxInterface"] = "",
                [Prefix + "ButtonSave1$ImageButton.x"] = "5",
                [Prefix + "ButtonSave1$ImageButton.y"] = "5",
                ["__VIEWSTATE"] = Regex.Match(form, "id=\"__VIEWSTATE\" value=\"([^\"]*)\"").Groups[1].Value,
                ["__EVENTVALIDATION"] = Regex.Match(form, "id=\"__EVENTVALIDATION\" value=\"([^\"]*)\"").Groups[1].Value,
            };
            return await client.PostAsync(Page, new FormUrlEncodedContent(fields));
        }

        private static string Repo()
        {
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!Directory.Exists(Path.Combine(dir, "SampleData", "Templates")))
            {
                dir = Path.GetDirectoryName(dir);
            }
            return dir;
        }
    }
}
