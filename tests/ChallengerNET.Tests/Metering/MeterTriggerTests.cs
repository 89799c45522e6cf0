using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Metering
{
    /// <summary>
    /// A meter's triggers (058's ConfigMeterTrigger with 037's lists and 066's triggers and trigger
    /// editor) in the served site, opened as the meter row's trigger button opens them (?Meter=...).
    /// </summary>
    [Collection("Site")]
    public class MeterTriggerTests
    {
        private const string Page = "Panels/Computer/Assistants/Metering/ConfigMeterTrigger.aspx?Meter=";
        private const string Deep = "Panels/Computer/Assistants/Metering/DeepConfigMeterTrigger.aspx?isConsumption=True&Meter=";
        private readonly SiteFixture _site;

        public MeterTriggerTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task AddingATriggerMakesItsNodeAndShowsIt()
        {
            _site.WriteProperty("Sensors/Meters/Heat", "Medium", "Heating");
            Directory.CreateDirectory(Path.Combine(_site.DataRoot, "Sensors", "Meters", "Heat", "Consumption"));

            await Click(Page + "Heat", "addTriggerButton", false);

            string[] triggers = Directory.GetDirectories(Path.Combine(_site.DataRoot, "Sensors", "Meters", "Heat", "Consumption", "Triggers"));
            Assert.Single(triggers);
            Assert.StartsWith("New", Path.GetFileName(triggers[0]));
            string page = await _site.NewClient().GetStringAsync(Page + "Heat");
            Assert.Contains("class=\"meteoTrigger\"", page);
        }

        [Fact]
        public async Task SavingTheThresholdsWritesTheRuleAndLeavesOutAnUnsetOne()
        {
            _site.WriteProperty("Sensors/Meters/Mains", "Medium", "Electricity");
            _site.WriteProperty("Sensors/Meters/Mains/Consumption", "MaxValue", "100");
            _site.WriteProperty("Sensors/Meters/Mains/Consumption/Triggers/Peak", "Rule", "Value > 20");

            await Click(Page + "Mains", "MeterTriggerTab$ButtonSave1$ImageButton", true,
                new Dictionary<string, string> { ["ValueUpThreshold"] = "50", ["ValueDownThreshold"] = "999" });

            Assert.Equal("Value > 50", _site.ReadProperty("Sensors/Meters/Mains/Consumption/Triggers/Peak", "Rule"));
        }

        [Fact]
        public async Task ASavedTriggerRunsItsProgramOnceTheMetersValueCrossesItsRule()
        {
            _site.WriteProperty("Actors/Relais/SampleRelais", "ProcValue", "0");
            _site.WriteProperty("Sensors/Meters/Solar", "Medium", "Electricity");
            _site.WriteProperty("Sensors/Meters/Solar/Consumption", "MaxValue", "100");
            _site.WriteProperty("Sensors/Meters/Solar/Consumption/Triggers/High", "Prg", "RelaisOn \"SampleRelais\"");
            await Click(Page + "Solar", "MeterTriggerTab$ButtonSave1$ImageButton", true,
                new Dictionary<string, string> { ["ValueUpThreshold"] = "50", ["ValueDownThreshold"] = "999" });

            // As the manager's Trigger_Control (224) checks a trigger: the rule with the measured value, then its Prg.
            var runner = new global::ScriptRunner.ScriptRunnerService();
            string trigger = Path.Combine(_site.DataRoot, "Sensors", "Meters", "Solar", "Consumption", "Triggers", "High");
            string rule = _site.ReadProperty("Sensors/Meters/Solar/Consumption/Triggers/High", "Rule");
            Assert.False(runner.EvalInternal(_site.DataRoot, rule, null, 40, null, null, null, null, null, null, null, null, null));
            Assert.True(runner.EvalInternal(_site.DataRoot, rule, null, 60, null, null, null, null, null, null, null, null, null));
            runner.RunScriptInternal(_site.DataRoot, new HouseBaseData.HBNode(trigger), "Prg", null, null, 60, null, null, null, null, null, null, null, null, null);
            Assert.Equal("1", _site.ReadProperty("Actors/Relais/SampleRelais", "ProcValue"));
        }

        [Fact]
        public async Task TheEditorSavesTheTriggersProgramDelayAndBlockTime()
        {
            _site.WriteProperty("Sensors/Meters/Pool", "Medium", "Water");
            _site.WriteProperty("Sensors/Meters/Pool/Consumption/Triggers/Leak", "Rule", "Value > 5");

            await Click(Deep + "Pool&trigger=Leak", "ConfigTabMeteoTrigger$ButtonSave1$ImageButton", true,
                new Dictionary<string, string> { ["DescTrigger"] = "Leak alarm", ["PrgMain$Prg"] = "RelaisOn \"SampleRelais\"" });

            string trigger = "Sensors/Meters/Pool/Consumption/Triggers/Leak";
            Assert.Equal("Leak alarm", _site.ReadProperty(trigger, "Description"));
            Assert.Equal("RelaisOn \"SampleRelais\"", _site.ReadProperty(trigger, "Prg"));
            Assert.Equal("Value > 5", _site.ReadProperty(trigger, "Rule"));
            Assert.Equal("0", _site.ReadProperty(trigger, "DelayTime"));
            Assert.Equal("NowMin", _site.ReadProperty(trigger, "Value"));
        }

        [Fact]
        public async Task TheSeparatorLineIsNotSavedAsTheTriggersValue()
        {
            _site.WriteProperty("Sensors/Meters/Well", "Medium", "Water");
            _site.WriteProperty("Sensors/Meters/Well/Consumption/Triggers/Dry", "Rule", "Value < 1");

            await Click(Deep + "Well&trigger=Dry", "ConfigTabMeteoTrigger$ButtonSave1$ImageButton", true,
                new Dictionary<string, string> { ["DescTrigger"] = "Dry well", ["DropDownValueType"] = "-" });

            Assert.Equal("Dry well", _site.ReadProperty("Sensors/Meters/Well/Consumption/Triggers/Dry", "Description"));
            Assert.False(File.Exists(Path.Combine(_site.DataRoot, "Sensors", "Meters", "Well", "Consumption", "Triggers", "Dry", "Value.txt")));
        }

        [Fact]
        public async Task DeletingATriggerRemovesItsNode()
        {
            _site.WriteProperty("Sensors/Meters/Tank", "Medium", "Gas");
            _site.WriteProperty("Sensors/Meters/Tank/Consumption/Triggers/Low", "Rule", "Value < 3");

            await Click(Deep + "Tank&trigger=Low", "DeleteTriggerButton$ImageButton", true);

            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Sensors", "Meters", "Tank", "Consumption", "Triggers", "Low")));
        }

        /// <summary>
        /// Opens the page and posts it back as a click on the button named (an image button or a
        /// submit button), with the page's own text and hidden fields and the values given (by the end
        /// of their names). Answers the page that follows (redirects followed).
        /// </summary>
        internal static async Task<string> Click(SiteFixture site, string url, string button, bool image, Dictionary<string, string> values = null)
        {
            HttpClient client = site.NewClient();
            string page = await client.GetStringAsync(url);
            var form = new Dictionary<string, string>();
            foreach (Match area in Regex.Matches(page, "<textarea[^>]*name=\"([^\"]*)\"[^>]*>\\s*([^<]*)</textarea>"))
            {
                form[area.Groups[1].Value] = WebUtility.HtmlDecode(area.Groups[2].Value);
            }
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
                string field = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(value.Key) + ")\"").Groups[1].Value;
                Assert.False(string.IsNullOrEmpty(field), value.Key + page);
                form[field] = value.Value;
            }
            // The view state is longer than FormUrlEncodedContent takes under Mono.
            var body = new StringBuilder();
            foreach (KeyValuePair<string, string> field in form)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            HttpResponseMessage response = await client.PostAsync(url, new StringContent(body.ToString(), Encoding.UTF8, "application/x-www-form-urlencoded"));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK || response.StatusCode == HttpStatusCode.Redirect, answer);
            Assert.DoesNotContain("GeneralError", response.Headers.Location?.ToString() ?? "");
            return answer;
        }

        private Task<string> Click(string url, string button, bool image, Dictionary<string, string> values = null)
        {
            return Click(_site, url, button, image, values);
        }
    }
}
