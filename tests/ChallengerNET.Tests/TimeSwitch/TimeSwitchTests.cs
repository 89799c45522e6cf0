using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// The time-switch configuration: its new-entry button's asynchronous postback, as the browser
    /// sends it, brings the new row back; the references pop-up of a device the switch runs opens the switch.
    /// </summary>
    [Collection("Site")]
    public class TimeSwitchTests
    {
        private const string Tab = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ConfigTabTimeSwitch$";
        private const string Entries = Tab + "ctl01$ConfigRowEntries$ctl00$";
        private readonly SiteFixture _site;

        public TimeSwitchTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task NewEntryComesBackInTheAsyncAnswerAndBothTimesAreSaved()
        {
            _site.WriteProperty("Controls/TimeSwitch/Garden", "Times", "07:00;19:30");
            _site.WriteProperty("Controls/TimeSwitch/Garden", "Index", "3");
            string url = "Panels/Computer/Assistants/TimeSwitch/ConfigTimeSwitch.aspx?TimeSwitch=" +
                Uri.EscapeDataString(Path.Combine(_site.DataRoot, "Controls", "TimeSwitch", "Garden"));
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);

            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");
            string delta = await SitePost.Answer(await SitePost.Click(client, url, page, Entries + "ButtonNewEntry$ImageButton", new Dictionary<string, string>
            {
                ["ctl00$MainScriptManager"] = Entries + "UpdatePanelEntries|" + Entries + "ButtonNewEntry$ImageButton",
                ["__ASYNCPOST"] = "true",
            }));
            client.DefaultRequestHeaders.Remove("X-MicrosoftAjax");
            Assert.Matches(@"\|updatePanel\|[^|]*\|[^|]*ControlID_0_ListBoxHourFrom", delta);

            // The save, with the answer's state: the new row's times and a word in the index box, which keeps the index.
            var values = new Dictionary<string, string>
            {
                [Entries + "ControlID_0$ListBoxHourFrom"] = "21",
                [Entries + "ControlID_0$ListBoxMinuteFrom"] = "15",
                [Entries + "ControlID_0$ListBoxHourTo"] = "22",
                [Entries + "ControlID_0$ListBoxMinuteTo"] = "45",
                [Tab + "ctl01$ConfigRowIndex$ctl00$textBoxIndex"] = "abc",
            };
            foreach (string field in new[] { "__VIEWSTATE", "__EVENTVALIDATION" })
            {
                values[field] = Regex.Match(delta, @"\|hiddenField\|" + field + @"\|([^|]*)\|").Groups[1].Value;
            }
            await SitePost.Answer(await SitePost.Click(client, url, page, Tab + "ButtonSave1$ImageButton", values));

            string folder = Path.Combine(_site.DataRoot, "Controls", "TimeSwitch", "Garden");
            Assert.Equal(new[] { "07:00;19:30", "21:15;22:45" }, File.ReadAllText(Path.Combine(folder, "Times.txt")).Trim('\uFEFF', '\r', '\n').Split(new[] { "\r\n", "\n" }, StringSplitOptions.None));
            Assert.Equal("3", File.ReadAllText(Path.Combine(folder, "Index.txt")).Trim('\uFEFF', ' ', '\r', '\n'));
        }

        [Fact]
        public async Task TheReferencesPopUpOpensTheSwitchThatRunsTheRelay()
        {
            _site.WriteProperty("Controls/TimeSwitch/Pump", "Description", "Pump hours");
            _site.WriteProperty("Controls/TimeSwitch/Pump", "PrgOn", "RelaisOn \"Garden pump\"");
            HttpClient client = _site.NewClient();
            string url = "Panels/Computer/Assistants/SetRelais/ConfigRelais.aspx?entryname=Garden+pump";
            Scenes.WebForm config = await Scenes.WebForm.OpenAsync(client, url);
            await config.ClickAsync(config.Field("ButtonShowReferences$ImageButton"));
            Match link = Regex.Match(config.Html, "window\\.location\\.href=&#39;([^&]*ConfigTimeSwitch[^&]*Pump)&");
            Assert.True(link.Success, config.Html);

            string page = await client.GetStringAsync(WebUtility.HtmlDecode(link.Groups[1].Value));

            Assert.Contains("value=\"Pump hours\"", page);
        }
    }
}
