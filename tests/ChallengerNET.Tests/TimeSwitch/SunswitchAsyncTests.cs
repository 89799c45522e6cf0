using System.Collections.Generic;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// The sun switch's dates and assistant in the answers to the browser's asynchronous postbacks:
    /// their update panels are nested in the tab's, which the answer sends.
    /// </summary>
    [Collection("Site")]
    public class SunswitchAsyncTests
    {
        private const string Tab = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ConfigTabTimeSwitch$";
        private const string Date = Tab + "ctl01$ConfigRowDate$ctl00$";
        private const string Assistant = Tab + "ctl01$ctl00$ctl00$ctl01$";
        private readonly SiteFixture _site;

        public SunswitchAsyncTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task FebruaryBringsItsDaysBack()
        {
            string delta = await PostAsync(Date + "DateUpdatePanel", Date + "MonthFrom", new Dictionary<string, string>
            {
                ["__EVENTTARGET"] = Date + "MonthFrom",
                [Date + "MonthFrom"] = "02",
            });

            string days = Regex.Match(delta, "<select name=\"" + Regex.Escape(Date + "DayFrom") + "\".*?</select>", RegexOptions.Singleline).Value;
            Assert.Contains("value=\"28\"", days);
            Assert.DoesNotContain("value=\"29\"", days);
        }

        [Fact]
        public async Task TheRelayButtonBringsTheRelays()
        {
            string delta = await PostAsync(Assistant + "UpdatePanelFunctionButtons", Assistant + "MultiButton$relais$ImageButton", new Dictionary<string, string>
            {
                [Assistant + "MultiButton$relais$ImageButton"] = null,
            });

            Assert.Matches("<option value=\"[^\"]*Garden pump", delta);
        }

        /// <summary>
        /// Posts a sun switch's page back as the browser's partial postback from <paramref name="control"/> in
        /// <paramref name="panel"/>, and gives the answer.
        /// </summary>
        private async Task<string> PostAsync(string panel, string control, Dictionary<string, string> values)
        {
            _site.WriteProperty("Controls/TimeSwitchSun/Sundown", "Description", "Sundown");
            string url = "Panels/Computer/Assistants/Sunswitch/SunswitchConfig.aspx?id=Sundown";
            HttpClient client = _site.NewClient();
            WebForm page = await WebForm.OpenAsync(client, url);
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");
            values["ctl00$MainScriptManager"] = panel + "|" + control;
            values["__ASYNCPOST"] = "true";
            return await TimeSwitch.SitePost.Answer(await page.PostAsync(values));
        }
    }
}
