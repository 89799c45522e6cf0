using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>
    /// The vehicle's configuration page (077) with the five configuration tabs of the configuration-form kit
    /// (common, visualisation, programs, interface, function description) in the served site,
    /// opened as the vehicle pop-up opens it (?entryname=...).
    /// </summary>
    [Collection("Site")]
    public class ConfigVehicleTests
    {
        private const string Page = "Panels/Computer/Assistants/SetVehicle/ConfigVehicle.aspx?entryname=";
        private readonly SiteFixture _site;

        public ConfigVehicleTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ThePageShowsTheVehicleInTheFiveTabs()
        {
            _site.WriteProperty("Sensors/Vehicles/Van", "Description", "Van");

            HttpResponseMessage response = await _site.NewClient().GetAsync(Page + "Van");
            string page = await response.Content.ReadAsStringAsync();

            Assert.True(response.StatusCode == HttpStatusCode.OK, page);
            Assert.Matches("value=\"Van\" name=\"[^\"]*TextBoxDescription\"", page);
            foreach (string tab in new[] { "ConfigTabCommon", "ConfigTabVisu", "ConfigTabPrg", "ConfigTabInterface", "ConfigTabFunctionDesc" })
            {
                Assert.Contains("ContentPlaceHolder$" + tab + "$", page);
            }
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheVehiclesNode()
        {
            _site.WriteProperty("Sensors/Vehicles/Truck", "Description", "Truck");

            await Click(Page + "Truck", "ConfigTabCommon$ButtonSave1$ImageButton", new Dictionary<string, string> { ["TextBoxDescription"] = "Delivery truck" });

            Assert.Equal("Delivery truck", Read("Sensors/Vehicles/Truck", "Description"));
            Assert.Equal("True", Read("Sensors/Vehicles/Truck", "DescriptionChanged"));
        }

        [Fact]
        public async Task AnEntryOutsideTheVehiclesIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Page + WebUtility.UrlEncode("..\\..\\Actors"));

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task ABootstrapButtonPagePostsBack()
        {
            _site.WriteProperty("Actors/Shutter/Hall blind", "Description", "Blind");

            string answer = await Click("Panels/Computer/Assistants/SetStoren/PopUpShutter.aspx?path=" + WebUtility.UrlEncode("\\Actors\\Shutter\\Hall blind"), "ButtonCfg$ImageButton");

            Assert.Contains("SetStoren/ConfigShutter.aspx?entryname=Hall+blind", answer);
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        /// <summary>
        /// Opens the page and posts it back as a click on the image button named, with the page's
        /// own text and hidden fields and the values given (by the end of their names).
        /// </summary>
        private async Task<string> Click(string url, string button, Dictionary<string, string> values = null)
        {
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(url)).Content.ReadAsStringAsync();
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
            {
                string name = Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value;
                form[name] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            string buttonName = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(button) + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(buttonName), page);
            form[buttonName + ".x"] = "5";
            form[buttonName + ".y"] = "5";
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                form[Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(value.Key) + ")\"").Groups[1].Value] = value.Value;
            }
            // The view state is longer than FormUrlEncodedContent takes under Mono.
            var body = new System.Text.StringBuilder();
            foreach (KeyValuePair<string, string> field in form)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            HttpResponseMessage response = await client.PostAsync(url, new StringContent(body.ToString(), System.Text.Encoding.UTF8, "application/x-www-form-urlencoded"));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, answer);
            return answer;
        }
    }
}
