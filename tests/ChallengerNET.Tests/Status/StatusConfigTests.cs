using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Status
{
    /// <summary>
    /// The status configuration page (177) with one status tab (050) per status and one list entry
    /// row (178) per choice, in the served site.
    /// </summary>
    [Collection("Site")]
    public class StatusConfigTests
    {
        private const string ConfigStatus = "Panels/Computer/Assistants/Status/ConfigStatus.aspx";
        private readonly SiteFixture _site;

        public StatusConfigTests(SiteFixture site)
        {
            _site = site;
        }

        private string Status(string status)
        {
            return Path.Combine(_site.DataRoot, "Controls", "Status", status);
        }

        private static string Read(string folder, string name)
        {
            string file = Path.Combine(folder, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).Trim('\uFEFF', ' ', '\r', '\n') : null;
        }

        /// <summary>
        /// Writes a status with its choices and opens the page; returns the page and the name prefix
        /// of the status's tab (found by its description box).
        /// </summary>
        private async Task<(StatusPage Form, string Tab)> OpenAsync(string status, params string[] choices)
        {
            _site.WriteProperty("Controls/Status/" + status, "Description", status);
            foreach (string choice in choices)
            {
                _site.WriteProperty("Controls/Status/" + status + "/" + choice, "Description", choice);
            }
            StatusPage form = await StatusPage.OpenAsync(_site.NewClient(), ConfigStatus);
            string tab = Regex.Match(form.Body, "value=\"" + status + "\" name=\"([^\"]*\\$ConfigTab\\$)").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(tab), form.Body);
            return (form, tab);
        }

        [Fact]
        public async Task EachStatusHasItsTabWithOneRowPerChoice()
        {
            (StatusPage form, string _) = await OpenAsync("Lighting", "Bright", "Dim");

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Contains(">Lighting</a></li>", form.Body);
            Assert.Contains("Bright_ConfigRow_TdTitle\"><span style=\"font-weight:bold\">Bright</span>", form.Body);
            Assert.Contains("Dim_ConfigRow_TdTitle\"><span style=\"font-weight:bold\">Dim</span>", form.Body);
        }

        [Fact]
        public async Task AStatusNamedInTheAddressOpensOnItsTabAfterOneRedirect()
        {
            _site.WriteProperty("Controls/Status/Shading", "Description", "Shading");
            HttpClient client = _site.NewClient();

            HttpResponseMessage response = await client.GetAsync(ConfigStatus + "?Status=Shading");
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            response = await client.GetAsync(response.Headers.Location);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
        }

        [Fact]
        public async Task SavingTheTabWritesTheStatusDescription()
        {
            (StatusPage form, string tab) = await OpenAsync("Heating", "Eco");

            await form.ClickAsync(tab + "ButtonSave1", new Dictionary<string, string> { [tab + "ctl01$ConfigRowDescription$ctl00$TextBoxDescription"] = "Heating mode" });

            Assert.Equal("Heating mode", Read(Status("Heating"), "Description"));
            Assert.Equal("False", Read(Status("Heating"), "DontShow"));
        }

        [Fact]
        public async Task SetOnAChoiceRowMakesItTheStatusChoice()
        {
            (StatusPage form, string tab) = await OpenAsync("Alarm", "Armed", "Off");

            await form.ClickAsync(tab + "ctl01$Armed$ConfigRow$ctl00$ButtonSet");

            Assert.Equal("Armed", Read(Status("Alarm"), "ProcStatus"));
        }

        [Fact]
        public async Task EditOnAChoiceRowOpensTheChoiceEditor()
        {
            (StatusPage form, string tab) = await OpenAsync("Music", "Jazz");

            await form.ClickAsync(tab + "ctl01$Jazz$ConfigRow$ctl00$ButtonEdit");

            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            string editor = form.Response.Headers.Location.ToString();
            Assert.Contains("ConfigStatusChoice.aspx?Status=", editor);
            HttpResponseMessage response = await _site.NewClient().GetAsync(editor);
            string page = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, page);
            Assert.Contains("value=\"Jazz\"", page);
        }

        [Fact]
        public async Task ANewChoiceIsAddedAndAnEmptyNameAddsNone()
        {
            (StatusPage form, string tab) = await OpenAsync("Blinds", "Open");
            string box = tab + "ctl01$ConfigRowNewEntry$ctl00$TextBoxNewChoice";

            await form.ClickAsync(tab + "ctl01$ConfigRowNewEntry$ctl00$ButtonNewChoice", new Dictionary<string, string> { [box] = "" });
            Assert.Single(Directory.GetDirectories(Status("Blinds")));

            await form.ClickAsync(tab + "ctl01$ConfigRowNewEntry$ctl00$ButtonNewChoice", new Dictionary<string, string> { [box] = "Shaded" });
            Assert.Equal("Shaded", Read(Path.Combine(Status("Blinds"), "Shaded"), "Description"));
        }
    }

    /// <summary>
    /// The served page posted back as a browser does on a click on one of its image buttons, with its hidden and text fields. The
    /// form is sent encoded by WebUtility: with every status in the data root the page's view state
    /// outgrows what FormUrlEncodedContent encodes under Mono.
    /// </summary>
    internal sealed class StatusPage
    {
        private readonly HttpClient _client;
        private readonly string _url;

        public HttpResponseMessage Response { get; private set; }
        public string Body { get; private set; }

        private StatusPage(HttpClient client, string url)
        {
            _client = client;
            _url = url;
        }

        public static async Task<StatusPage> OpenAsync(HttpClient client, string url)
        {
            var page = new StatusPage(client, url);
            page.Response = await client.GetAsync(url);
            page.Body = await page.Response.Content.ReadAsStringAsync();
            return page;
        }

        public async Task ClickAsync(string button, IDictionary<string, string> values = null)
        {
            var fields = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(Body, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
            {
                fields[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            fields[button + "$ImageButton.x"] = "5";
            fields[button + "$ImageButton.y"] = "5";
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                fields[value.Key] = value.Value;
            }
            var body = new StringBuilder();
            foreach (KeyValuePair<string, string> field in fields)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            Response = await _client.PostAsync(_url, new StringContent(body.ToString(), Encoding.UTF8, "application/x-www-form-urlencoded"));
            string answer = await Response.Content.ReadAsStringAsync();
            if (answer.Contains("__VIEWSTATE"))
            {
                Body = answer;
            }
        }
    }
}
