using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Panels
{
    /// <summary>
    /// The terminal settings ~/Panels/Computer/Assistants/PanelData/PanelConfig.aspx (053), opened by the main
    /// menu's link and operated by its buttons in the served site.
    /// </summary>
    [Collection("Site")]
    public class PanelConfigTests
    {
        // The main menu's link; the terminal (MMIName) is the one the browser works at.
        private const string PanelConfig = "Panels/Computer/Assistants/PanelData/PanelConfig.aspx?MMIName=lobby";
        private readonly SiteFixture _site;

        public PanelConfigTests(SiteFixture site)
        {
            _site = site;
            _site.WriteProperty("Sensors/MMIs/corridor", "Description", "Hall");
            _site.WriteProperty("Sensors/MMIs/lobby", "Description", "Lobby");
        }

        [Fact]
        public async Task TheMainMenuLinkListsTheTerminals()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(PanelConfig);
            string page = await response.Content.ReadAsStringAsync();
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Matches("<option selected=\"selected\" value=\"lobby\">Lobby \\(", page);
            Assert.Contains("value=\"corridor\">Hall</option>", page);
        }

        [Fact]
        public async Task SavingWritesTheTerminalsSettingsAndNoWhiteScrollBars()
        {
            string url = PanelConfig + "&advancedmode=true";
            await Send(_site.NewClient(), url, "ButtonSave\\$ImageButton", new Dictionary<string, string>
            {
                ["TextBoxDescription"] = "Entrance",
                ["TextBoxScrollbarColor"] = "ffffff",
            });
            Assert.Equal("Entrance", File.ReadAllText(Path.Combine(_site.DataRoot, "Sensors", "MMIs", "lobby", "Description.txt")).Trim());
            // White bars on the white page are refused: black is stored instead.
            Assert.Equal("000000", File.ReadAllText(Path.Combine(_site.DataRoot, "Sensors", "MMIs", "lobby", "ViewParameter", "ScrollBarsColor.txt")).Trim());
        }

        [Fact]
        public async Task TheCurrentTerminalIsNotDeleted()
        {
            string page = await Send(_site.NewClient(), PanelConfig, "ButtonDeletePanel\\$ImageButton");
            Assert.Contains("altavioAlert(", page);
            Assert.True(Directory.Exists(Path.Combine(_site.DataRoot, "Sensors", "MMIs", "lobby")));
        }

        /// <summary>
        /// Posts the page back as the browser does (its text fields, hidden fields and list choices) with the
        /// button pressed and the given fields changed.
        /// </summary>
        internal static async Task<string> Send(HttpClient client, string url, string button, Dictionary<string, string> values = null)
        {
            string page = await client.GetStringAsync(url);
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^<>]*type=\"(?:text|hidden|password)\"[^<>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] =
                    WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            foreach (Match select in Regex.Matches(page, "<select[^<>]*name=\"([^\"]*)\"[^<>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match chosen = Regex.Match(select.Groups[2].Value, "<option selected=\"selected\" value=\"([^\"]*)\"");
                if (chosen.Success)
                {
                    form[select.Groups[1].Value] = WebUtility.HtmlDecode(chosen.Groups[1].Value);
                }
            }
            string name = Regex.Match(page, "name=\"([^\"]*" + button + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), page);
            form[name + ".x"] = "5";
            form[name + ".y"] = "5";
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                form[value.Key] = value.Value;
            }
            HttpResponseMessage response = await client.PostAsync(url, new FormUrlEncodedContent(form));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, response.StatusCode + " " + response.Headers.Location + answer);
            return answer;
        }
    }
}
