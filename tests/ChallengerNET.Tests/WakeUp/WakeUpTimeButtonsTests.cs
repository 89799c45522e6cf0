using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.TimeSwitch;
using Xunit;

namespace ChallengerNET.Tests.WakeUp
{
    /// <summary>
    /// The wake-up calls' time buttons: each calls adjustTime with its tab's time label's id, which
    /// altavio.js defines for the label and the tab's hour and minute fields that the save reads.
    /// </summary>
    [Collection("Site")]
    public class WakeUpTimeButtonsTests
    {
        private const string Url = "Panels/Computer/Assistants/WakeUp/WakeUp.aspx";
        private const string NewTab = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ConfigTabNew$ctl01$";
        private readonly SiteFixture _site;

        public WakeUpTimeButtonsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ACallMadeWithNoNameIsNewAndItsTimeButtonsNameItsLabel()
        {
            string calls = Path.Combine(_site.DataRoot, "Controls", "WakeUpCalls");
            if (Directory.Exists(calls)) Directory.Delete(calls, true);
            Directory.CreateDirectory(calls);
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(Url);

            HttpResponseMessage created = await SitePost.Click(client, Url, page, NewTab + "ConfigRowCreateStatus$ctl00$ButtonCreateWakeUp$ImageButton", new Dictionary<string, string>
            {
                [NewTab + "ConfigRowName$ctl00$TextBoxName"] = " ",
            });
            Assert.Equal(HttpStatusCode.Redirect, created.StatusCode);
            Assert.True(Directory.Exists(Path.Combine(calls, "New")));

            page = await client.GetStringAsync(Url);
            string label = Regex.Match(page, @"adjustTime(\w+)\(1, 0\);return false;").Groups[1].Value;
            Assert.EndsWith("_LabelTime", label);
            Assert.Contains("<span id=\"" + label + "\">00 : 00</span>", page);
            foreach (string field in new[] { "HiddenFieldHour", "HiddenFieldMinute" })
            {
                string id = Regex.Match(page, "id=\"(\\w+_)" + field + "\"").Groups[1].Value;
                Assert.StartsWith(id, label);
            }
            string script = await client.GetStringAsync("scripts/altavio.js");
            Assert.Contains("jQuery('span[id$=_LabelTime]')", script);
            Assert.Contains("window['adjustTime' + label.id]", script);
        }
    }
}
