using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Meteo
{
    /// <summary>
    /// The weather station's configuration page (116) and its triggers (096, 151) in the served site,
    /// opened as the weather pop-up and the trigger's edit button open them (?entryname=...[&trigger=...]).
    /// </summary>
    [Collection("Site")]
    public class ConfigMeteoTests
    {
        private const string Page = "Panels/Computer/Assistants/SetMeteo/ConfigMeteo.aspx?entryname=";
        private const string Trigger = "Panels/Computer/Assistants/SetMeteo/ConfigMeteoTrigger.aspx?entryname=";
        private readonly SiteFixture _site;

        public ConfigMeteoTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheMeteoNode()
        {
            _site.WriteProperty("Sensors/Meteo/Roof", "Description", "Roof");
            _site.WriteProperty("Sensors/Meteo/Roof", "ValueType", "Temp");

            await Click(Page + "Roof", "ConfigTabCommon$ButtonSave1$ImageButton", true, new Dictionary<string, string> { ["TextBoxDescription"] = "Roof sensor" });

            Assert.Equal("Roof sensor", Read("Sensors/Meteo/Roof", "Description"));
        }

        [Fact]
        public async Task AddingATriggerMakesItsNodeAndShowsIt()
        {
            _site.WriteProperty("Sensors/Meteo/Pond", "Description", "Pond");
            _site.WriteProperty("Sensors/Meteo/Pond", "ValueType", "Temp");

            string answer = await Click(Page + "Pond", "meteoTriggers$addTriggerButton", false);

            string[] triggers = Directory.GetDirectories(Path.Combine(_site.DataRoot, "Sensors", "Meteo", "Pond", "Triggers"));
            Assert.Single(triggers);
            Assert.StartsWith("New", Path.GetFileName(triggers[0]));
            string page = await (await _site.NewClient().GetAsync(Page + "Pond")).Content.ReadAsStringAsync();
            Assert.Contains("class=\"meteoTrigger\"", page);
        }

        [Fact]
        public async Task OnlyARuleOfPlainValueComparisonsIsShownInSimpleMode()
        {
            _site.WriteProperty("Sensors/Meteo/Cellar", "ValueType", "Temp");
            _site.WriteProperty("Sensors/Meteo/Cellar/Triggers/Range", "Rule", "VALUE > -5.5 OR VALUE < 30");
            _site.WriteProperty("Sensors/Meteo/Cellar/Triggers/Script", "Rule", "VALUE > 3 AND Hour() > 6");

            string page = await (await _site.NewClient().GetAsync(Page + "Cellar")).Content.ReadAsStringAsync();

            Assert.Equal(2, Regex.Matches(page, "class=\"meteoTrigger\"").Count);
            Assert.Single(Regex.Matches(page, "class=\"profiTrigger\""));
        }

        [Fact]
        public async Task SavingATriggerWritesItsDescriptionAndProgram()
        {
            _site.WriteProperty("Sensors/Meteo/Shed", "ValueType", "Temp");
            _site.WriteProperty("Sensors/Meteo/Shed/Triggers/Frost", "Rule", "VALUE < 0");

            await Click(Trigger + "Shed&trigger=Frost", "ConfigTabMeteoTrigger$ButtonSave1$ImageButton", true, new Dictionary<string, string> { ["DescTrigger"] = "Frost alarm" });

            Assert.Equal("Frost alarm", Read("Sensors/Meteo/Shed/Triggers/Frost", "Description"));
            Assert.Equal("VALUE < 0", Read("Sensors/Meteo/Shed/Triggers/Frost", "Rule"));
        }

        [Fact]
        public async Task DeletingATriggerRemovesItsNode()
        {
            _site.WriteProperty("Sensors/Meteo/Barn", "ValueType", "Temp");
            _site.WriteProperty("Sensors/Meteo/Barn/Triggers/Heat", "Rule", "VALUE > 30");

            await Click(Trigger + "Barn&trigger=Heat", "DeleteTriggerButton$ImageButton", true);

            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Sensors", "Meteo", "Barn", "Triggers", "Heat")));
        }

        [Fact]
        public async Task ASecondSaveOnThePageWritesTheLimitsItWasSent()
        {
            _site.WriteProperty("Sensors/Meteo/Attic", "Description", "Attic");
            _site.WriteProperty("Sensors/Meteo/Attic/Triggers/Hot", "Rule", "Value > 30");
            Panels.WebForm form = await Panels.WebForm.OpenAsync(_site.NewClient(), Page + "Attic");

            foreach (string limit in new[] { "20", "40" })
            {
                await form.PostAsync(new Dictionary<string, string> { [form.Field("ValueUpThreshold")] = limit }, form.Field("ButtonSave1$ImageButton"));
                Assert.Equal("Value > " + limit, Read("Sensors/Meteo/Attic/Triggers/Hot", "Rule"));
            }
        }

        [Fact]
        public async Task APointDecimalLimitIsKeptWhenTheServerWritesDecimalsWithAComma()
        {
            _site.WriteProperty("Sensors/Meteo/Loft", "MaxValue", "99.5");
            _site.WriteProperty("Sensors/Meteo/Loft/Triggers/Warm", "Rule", "Value > 30.5");
            string config = Path.Combine(_site.SiteDir, "web.config");
            string original = File.ReadAllText(config);
            // The site restarts on the culture set; the scale's top label shows which one it runs on.
            File.WriteAllText(config, original.Replace("<system.web>", "<system.web><globalization culture=\"de-DE\" />"));
            try
            {
                Panels.WebForm form = await OpenShowing(Page + "Loft", "Max: 99,5");
                await form.PostAsync(new Dictionary<string, string>(), form.Field("ButtonSave1$ImageButton"));

                Assert.Equal("Value > 30.50", Read("Sensors/Meteo/Loft/Triggers/Warm", "Rule"));
            }
            finally
            {
                File.WriteAllText(config, original);
                await OpenShowing(Page + "Loft", "Max: 99.5");
            }
        }

        /// <summary>
        /// Opens the page again until it shows the text given (while the site restarts on a changed
        /// web.config), for up to two minutes.
        /// </summary>
        private async Task<Panels.WebForm> OpenShowing(string url, string text)
        {
            Panels.WebForm form = await Panels.WebForm.OpenAsync(_site.NewClient(), url);
            for (int i = 0; i < 120 && !form.Body.Contains(text); i++)
            {
                await Task.Delay(1000);
                form = await Panels.WebForm.OpenAsync(_site.NewClient(), url);
            }
            return form;
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        /// <summary>
        /// Opens the page and posts it back as a click on the button named (an image button or a
        /// submit button), with the page's own text and hidden fields and the values given (by the end
        /// of their names). Answers the page that follows (redirects followed).
        /// </summary>
        private async Task<string> Click(string url, string button, bool image, Dictionary<string, string> values = null)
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
            if (image)
            {
                form[buttonName + ".x"] = "5";
                form[buttonName + ".y"] = "5";
            }
            else
            {
                form[buttonName] = "";
            }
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
            Assert.True(response.StatusCode == HttpStatusCode.OK || response.StatusCode == HttpStatusCode.Redirect, answer);
            return answer;
        }
    }
}
