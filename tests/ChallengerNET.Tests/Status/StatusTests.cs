using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Status
{
    /// <summary>
    /// The house status page and the status choice editor (050) in the served site.
    /// </summary>
    [Collection("Site")]
    public class StatusTests
    {
        private const string Status = "Panels/Computer/Assistants/Status/Status.aspx";
        private const string Choice = "Panels/Computer/Assistants/Status/ConfigStatusChoice.aspx";
        private readonly SiteFixture _site;

        public StatusTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheStatusPageListsTheStatusesAndTheirChoices()
        {
            _site.WriteProperty("Controls/Status/Weather", "Description", "Weather");
            _site.WriteProperty("Controls/Status/Weather/Sunny", "Description", "Sunny");
            _site.WriteProperty("Controls/Status/Weather/Rainy", "Description", "Rainy");

            HttpResponseMessage response = await _site.NewClient().GetAsync(Status);
            string page = await response.Content.ReadAsStringAsync();

            Assert.True(response.StatusCode == HttpStatusCode.OK, page);
            Assert.Contains("status-Title noselect\">Weather<", page);
            Assert.Contains("Weather_Sunny_ElementLabel\" class=\"noselect\">Sunny<", page);
            Assert.Contains("Weather_Rainy_ElementLabel\" class=\"noselect\">Rainy<", page);
        }

        [Fact]
        public async Task ClickingAChoiceSetsTheStatusThroughTheScriptRunner()
        {
            _site.WriteProperty("Controls/Status/Mood", "Description", "Mood");
            _site.WriteProperty("Controls/Status/Mood/Calm", "Description", "Calm");
            _site.WriteProperty("Controls/Status/Mood/Party", "Description", "Party");

            await Post(Status, "Mood$ButtonClick", new Dictionary<string, string> { ["Mood$ActValue"] = "Party" }, "Button");

            Assert.Equal("Party", Read("Controls/Status/Mood", "ProcStatus"));
        }

        [Fact]
        public async Task ATickRedrawsTheListsWithTheStatusSetElsewhere()
        {
            _site.WriteProperty("Controls/Status/Presence", "Description", "Presence");
            _site.WriteProperty("Controls/Status/Presence/Home", "Index", "1");
            _site.WriteProperty("Controls/Status/Presence/Away", "Index", "2");
            _site.WriteProperty("Controls/Status/Presence", "ActStatus", "Home");
            HttpClient client = _site.NewClient();
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");
            Panels.WebForm form = await Panels.WebForm.OpenAsync(client, Status);
            Assert.Matches("Presence_ActValue\"[^>]*value=\"Home\"", form.Body);

            _site.WriteProperty("Controls/Status/Presence", "ActStatus", "Away");
            await form.PostAsync(new Dictionary<string, string>
            {
                ["ctl00$MainScriptManager"] = "ctl00$ContentPlaceHolder$UpdatePanelAutoPostBack|ctl00$ContentPlaceHolder$TimerAutoPostBack",
                ["__EVENTTARGET"] = "ctl00$ContentPlaceHolder$TimerAutoPostBack",
                ["__ASYNCPOST"] = "true",
            });

            Assert.Contains("|updatePanel|ctl00_ContentPlaceHolder_UpdatePanelMain|", form.Body);
            Assert.Matches("Presence_ActValue\"[^>]*value=\"Away\"", form.Body);
        }

        [Fact]
        public async Task SavingAChoiceWritesItIntoTheChoicesNode()
        {
            _site.WriteProperty("Controls/Status/Season", "Description", "Season");
            _site.WriteProperty("Controls/Status/Season/Winter", "Description", "Winter");

            await Post(Choice + "?Status=Season&Choice=Winter", "ButtonSave1$ImageButton",
                new Dictionary<string, string> { ["TextBoxDescription"] = "Cold months", ["TextBoxIndex"] = "3" }, "Image");

            Assert.Equal("Cold months", Read("Controls/Status/Season/Winter", "Description"));
            Assert.Equal("3", Read("Controls/Status/Season/Winter", "Index"));
        }

        [Fact]
        public async Task AStatusOutsideTheStatusFolderIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Choice + "?Status=" + WebUtility.UrlEncode("..\\..\\Actors") + "&Choice=x");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        /// <summary>
        /// Opens the page and posts it back as a click on the button named (a plain or an image
        /// button), with the page's own text and hidden fields and the values given (by the end
        /// of their names).
        /// </summary>
        private async Task<string> Post(string url, string button, Dictionary<string, string> values, string kind)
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
            if (kind == "Image")
            {
                form[buttonName + ".x"] = "5";
                form[buttonName + ".y"] = "5";
            }
            else
            {
                form[buttonName] = "";
            }
            foreach (KeyValuePair<string, string> value in values)
            {
                form[Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(value.Key) + ")\"").Groups[1].Value] = value.Value;
            }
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
