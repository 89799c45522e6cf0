using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// The sun-switch list ~/Panels/Computer/Assistants/Sunswitch/Sunswitch.aspx: the switches of
    /// Controls/TimeSwitchSun with the day's sun times for the house's position, and a new switch.
    /// </summary>
    [Collection("Site")]
    public class SunswitchListTests
    {
        private const string List = "Panels/Computer/Assistants/Sunswitch/Sunswitch.aspx";
        private const string Content = "ctl00$ContentPlaceHolder$";
        private readonly SiteFixture _site;

        public SunswitchListTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ANewSunSwitchIsMadeFromThePopUpAndListed()
        {
            _site.WriteProperty("Controls/TimeSwitchSun/Listed", "Description", "Listed sunswitch");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(List);
            Assert.Contains("Listed sunswitch", page);

            string[] before = Directory.GetDirectories(Path.Combine(_site.DataRoot, "Controls", "TimeSwitchSun"));
            string opened = await TimeSwitch.SitePost.Answer(await TimeSwitch.SitePost.Click(client, List, page, Content + "ButtonCreateNew$ImageButton"));
            HttpResponseMessage saved = await TimeSwitch.SitePost.Click(client, List, opened, Content + "PopUpNewSunSwitch$SaveClicked$ImageButton",
                new Dictionary<string, string> { [Content + "PopUpNewSunSwitch$InputTextbox"] = "Evening" });

            Assert.Equal(HttpStatusCode.Redirect, saved.StatusCode);
            string made = Directory.GetDirectories(Path.Combine(_site.DataRoot, "Controls", "TimeSwitchSun")).Except(before).Single();
            Assert.Equal("Evening", File.ReadAllText(Path.Combine(made, "Description.txt")).Trim('\uFEFF', ' ', '\r', '\n'));
            Assert.Contains("Evening", await client.GetStringAsync(List));
        }

        [Fact]
        public async Task TheSunsetSliderStoresTheAngleWithItsSignFlipped()
        {
            _site.WriteProperty("Controls/TimeSwitchSun/Nightfall", "Description", "Nightfall");
            // The slider's 0..100 is -18..18 degrees; a sunset angle is stored negated.
            var body = new StringContent("{\"data\":\"{\\\"type\\\":\\\"sunSet\\\",\\\"name\\\":\\\"Nightfall\\\",\\\"value\\\":25}\"}",
                System.Text.Encoding.UTF8, "application/json");
            string answer = await (await _site.NewClient().PostAsync(List + "/UpdateSunTimes", body)).Content.ReadAsStringAsync();

            Assert.Equal("{\"d\":\"9\"}", answer);
            Assert.Equal("9", File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "TimeSwitchSun", "Nightfall", "SunOff.txt")).Trim('\uFEFF', ' ', '\r', '\n'));
        }
    }
}
