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
    /// The wake-up calls ~/Panels/Computer/Assistants/WakeUp/WakeUp.aspx with a tab per call
    /// (WakeUpConfigTab.ascx), used over HTTP in the served site as a user does; the calls live in
    /// the data root under Controls/WakeUpCalls.
    /// </summary>
    [Collection("Site")]
    public class WakeUpTests
    {
        private const string Url = "Panels/Computer/Assistants/WakeUp/WakeUp.aspx";
        private const string NewTab = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ConfigTabNew$ctl01$";
        private const string FirstTab = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ctl00$ConfigTab$";
        private readonly SiteFixture _site;

        public WakeUpTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task CallCreatedAndItsTimeSaved()
        {
            HttpClient client = _site.NewClient();
            await Create(client, "Workday");

            await Save(client, "06", "30");

            Assert.Equal("06", Read("Workday", "TimeHour"));
            Assert.Equal("30", Read("Workday", "TimeMinute"));
            Assert.Equal("Wake Workday", Read("Workday", "Description"));
        }

        [Fact]
        public async Task TimeThatIsNoNumberIsRefused()
        {
            HttpClient client = _site.NewClient();
            await Create(client, "Daybreak");

            HttpResponseMessage response = await Save(client, "six", "00");

            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            Assert.False(File.Exists(Path.Combine(_site.DataRoot, "Controls", "WakeUpCalls", "Daybreak", "TimeHour.txt")));
        }

        [Fact]
        public async Task EveryCallsSnoozeListIsSetUp()
        {
            HttpClient client = _site.NewClient();
            await Create(client, "Early");
            _site.WriteProperty("Controls/WakeUpCalls/Late", "Description", "Wake Late");

            string page = await client.GetStringAsync(Url);

            Assert.Equal(2, Regex.Matches(page, "InitAnimatedList\\('[^']*',true,false\\)").Count);
        }

        /// <summary>
        /// Creates the call with the New tab; the calls folder is there as in a set-up house.
        /// With only this call in the folder, it is the first tab.
        /// </summary>
        private async Task Create(HttpClient client, string name)
        {
            string calls = Path.Combine(_site.DataRoot, "Controls", "WakeUpCalls");
            if (Directory.Exists(calls)) Directory.Delete(calls, true);
            Directory.CreateDirectory(calls);
            string page = await client.GetStringAsync(Url);
            HttpResponseMessage created = await SitePost.Click(client, Url, page, NewTab + "ConfigRowCreateStatus$ctl00$ButtonCreateWakeUp$ImageButton", new Dictionary<string, string>
            {
                [NewTab + "ConfigRowName$ctl00$TextBoxName"] = name,
                [NewTab + "ConfigRowDescription$ctl00$TextBoxDescription"] = "Wake " + name,
            });
            Assert.Equal(HttpStatusCode.Redirect, created.StatusCode);
            Assert.True(Directory.Exists(Path.Combine(calls, name)));
        }

        private async Task<HttpResponseMessage> Save(HttpClient client, string hour, string minute)
        {
            string page = await client.GetStringAsync(Url);
            HttpResponseMessage saved = await SitePost.Click(client, Url, page, FirstTab + "ButtonSave1$ImageButton", new Dictionary<string, string>
            {
                [FirstTab + "ctl01$HiddenFieldHour"] = hour,
                [FirstTab + "ctl01$HiddenFieldMinute"] = minute,
            });
            Assert.Equal(HttpStatusCode.Redirect, saved.StatusCode);
            return saved;
        }

        private string Read(string name, string property)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "WakeUpCalls", name, property + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }
    }
}
