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
    /// The time-switch configuration ~/Panels/Computer/Assistants/TimeSwitch/ConfigTimeSwitch.aspx
    /// (the desktop list opens it with the switch's path) with its assistant TimeAssistant.ascx, used
    /// over HTTP in the served site as a user does.
    /// </summary>
    [Collection("Site")]
    public class ConfigTimeSwitchTests
    {
        private const string Tab = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ConfigTabTimeSwitch$";
        private const string Entry = Tab + "ctl01$ConfigRowEntries$ctl00$ControlID_Line0$";
        private const string Assistant = Tab + "ctl01$ConfigRowAssistant$ctl00$TimeAssistant$";
        private readonly SiteFixture _site;

        public ConfigTimeSwitchTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavedTimeShowsInTheListWithItsNextSwitchingTime()
        {
            string url = CreateSwitch("Lawn", "07:00;19:30");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);

            await SitePost.Answer(await SitePost.Click(client, url, page, Tab + "ButtonSave1$ImageButton", new Dictionary<string, string>
            {
                [Tab + "ctl01$ConfigRowDescription$ctl00$TextBoxDescription"] = "Lawn",
                [Entry + "ListBoxHourFrom"] = "00",
                [Entry + "ListBoxMinuteFrom"] = "00",
                [Entry + "ListBoxHourTo"] = "23",
                [Entry + "ListBoxMinuteTo"] = "59",
            }));

            Assert.Equal("00:00;23:59", Read("Lawn", "Times"));
            // The mobile list: the switch under its new description, next switching at 23:59 today
            // (the on time has passed unless it is midnight).
            string list = await client.GetStringAsync("mobile/Assistants/Timeswitch/Timeswitch.aspx");
            string entry = Regex.Match(list, "id=\"(ctl00_ContentPlaceHolder_ctl\\d+_)TimeswitchEntry_TextLabel\"[^>]*>Lawn<").Groups[1].Value;
            Assert.NotEmpty(entry);
            Assert.Matches("id=\"" + entry + "TimeStatus_LabelStatusNext\"[^>]*>(23:59|00:00)<", list);
        }

        [Fact]
        public async Task AssistantSavesTheRelaysPrograms()
        {
            string url = CreateSwitch("Fountain", "06:00;07:00");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);

            // Single relays: the choice lists the data root's relays.
            page = await SitePost.Answer(await SitePost.Click(client, url, page, Assistant + "MultiButton$relais$ImageButton"));
            string pump = Regex.Match(page, "<option value=\"([^\"]*Garden pump[^\"]*)\"").Groups[1].Value;
            Assert.NotEmpty(pump);
            await SitePost.Answer(await SitePost.Click(client, url, page, Assistant + "Save$ImageButton", new Dictionary<string, string>
            {
                [Assistant + "Choice"] = WebUtility.HtmlDecode(pump),
            }));

            Assert.Equal("RelaisOn \"Garden pump\"", Read("Fountain", "PrgOn"));
            Assert.Equal("RelaisOff \"Garden pump\"", Read("Fountain", "PrgOff"));
        }

        [Fact]
        public async Task AssistantShowsTheDimmersStoredOnLevel()
        {
            string url = CreateSwitch("Porch", "19:00;23:00");
            _site.WriteProperty("Controls/TimeSwitch/Porch", "TimeSwitch_Helper_Type", "dimmer");
            _site.WriteProperty("Controls/TimeSwitch/Porch/VisiFiles", "Visi_DimmerOn", "180");

            string page = await _site.NewClient().GetStringAsync(url);

            Assert.Matches("name=\"" + Regex.Escape(Assistant + "DimmerOn$ActValue") + "\"[^>]*value=\"180\"", page);
        }

        [Fact]
        public async Task TimeOutsideTheDayIsRefused()
        {
            string url = CreateSwitch("Veranda", "18:00;23:00");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);

            // The pickers offer 00-23 and 00-59 only: another value is refused and nothing is saved.
            HttpResponseMessage response = await SitePost.Click(client, url, page, Tab + "ButtonSave1$ImageButton", new Dictionary<string, string>
            {
                [Entry + "ListBoxHourFrom"] = "25",
            });
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            Assert.Equal("18:00;23:00", Read("Veranda", "Times"));
        }

        private string CreateSwitch(string name, string times)
        {
            _site.WriteProperty("Controls/TimeSwitch/" + name, "Times", times);
            return "Panels/Computer/Assistants/TimeSwitch/ConfigTimeSwitch.aspx?TimeSwitch=" +
                Uri.EscapeDataString(Path.Combine(_site.DataRoot, "Controls", "TimeSwitch", name));
        }

        private string Read(string name, string property)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "TimeSwitch", name, property + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }
    }
}
