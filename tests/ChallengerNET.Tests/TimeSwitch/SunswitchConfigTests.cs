using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// The sun-switch configuration ~/Panels/Computer/Assistants/Sunswitch/SunswitchConfig.aspx?id=&lt;entry&gt;,
    /// used over HTTP in the served site as a user does, on a sun switch in the data root
    /// (Controls/TimeSwitchSun).
    /// </summary>
    [Collection("Site")]
    public class SunswitchConfigTests
    {
        private const string Content = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$";
        private const string Tab = Content + "ConfigTabTimeSwitch$";
        private readonly SiteFixture _site;

        public SunswitchConfigTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SunAnglesAreSaved()
        {
            string url = CreateSwitch("Twilight");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);

            // The sliders post a share of -18..18 degrees: sunrise at 50 % is the horizon (0);
            // sunset -1 is "no evening switch" (-360).
            HttpResponseMessage saved = await SitePost.Click(client, url, page, Tab + "ButtonSave1$ImageButton", new Dictionary<string, string>
            {
                [Content + "SunRise"] = "50",
                [Content + "SunSet"] = "-1",
                [Tab + "ctl01$ConfigRowDescription$ctl00$TextBoxDescription"] = "Twilight",
            });

            // Saved, the browser goes back to the sun-switch list.
            Assert.Equal(HttpStatusCode.Redirect, saved.StatusCode);
            Assert.EndsWith("/Sunswitch/Sunswitch.aspx", saved.Headers.Location.ToString());

            Assert.Equal("0", Read("Twilight", "SunOn"));
            Assert.Equal("-360", Read("Twilight", "SunOff"));
            Assert.Equal("Twilight", Read("Twilight", "Description"));
        }

        [Fact]
        public async Task DeleteIsRefusedWithoutTheAssistant()
        {
            string url = CreateSwitch("Dawn");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);

            // Unlicensed, the time-switch assistant is not there: the switch stays.
            string answer = await SitePost.Answer(await SitePost.Click(client, url, page, Tab + "ctl01$ConfigRowDeleteCalendar$ctl00$ButtonDeleteTimeSwitch$ImageButton"));
            Assert.Contains("altavioAlert(", answer);
            Assert.True(Directory.Exists(Path.Combine(_site.DataRoot, "Controls", "TimeSwitchSun", "Dawn")));
        }

        [Fact]
        public async Task AnIdOfNoSunSwitchStillOpensThePage()
        {
            // A switch deleted in another window: the page shows instead of failing.
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Assistants/Sunswitch/SunswitchConfig.aspx?id=Gone");

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
        }

        private string CreateSwitch(string name)
        {
            _site.WriteProperty("Controls/TimeSwitchSun/" + name, "Description", name);
            return "Panels/Computer/Assistants/Sunswitch/SunswitchConfig.aspx?id=" + name;
        }

        private string Read(string name, string property)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "TimeSwitchSun", name, property + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }
    }
}
