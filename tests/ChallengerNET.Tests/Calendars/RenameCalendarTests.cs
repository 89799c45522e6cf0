using System.Collections.Generic;
using System.IO;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.TimeSwitch;
using Xunit;

namespace ChallengerNET.Tests.Calendars
{
    /// <summary>
    /// The pop-up ~/Panels/Computer/Assistants/Calendar/PopUpRenameCalendar.aspx?name=&lt;calendar&gt;
    /// the calendar tab opens, used over HTTP in the served site: it moves the calendar's node under
    /// Controls/Calendars.
    /// </summary>
    [Collection("Site")]
    public class RenameCalendarTests
    {
        private readonly SiteFixture _site;

        public RenameCalendarTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task CalendarIsRenamed()
        {
            _site.WriteProperty("Controls/Calendars/Former", "Description", "");

            await Rename("Former", "Renamed");

            Assert.False(Directory.Exists(Calendar("Former")));
            Assert.True(Directory.Exists(Calendar("Renamed")));
        }

        [Fact]
        public async Task NameOfAnotherCalendarIsRefused()
        {
            _site.WriteProperty("Controls/Calendars/HomeOffice", "Description", "");
            _site.WriteProperty("Controls/Calendars/Office", "Description", "");

            string answer = await Rename("HomeOffice", "Office");

            Assert.True(Directory.Exists(Calendar("HomeOffice")));
            Assert.DoesNotContain("hidePopUp(); parent.__doPostBack", answer);
        }

        private async Task<string> Rename(string name, string newName)
        {
            string url = "Panels/Computer/Assistants/Calendar/PopUpRenameCalendar.aspx?name=" + name;
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);
            string box = Regex.Match(page, "name=\"([^\"]*TextBoxName)\"").Groups[1].Value;
            string save = Regex.Match(page, "name=\"([^\"]*ButtonSave\\$ImageButton)\"").Groups[1].Value;
            return await SitePost.Answer(await SitePost.Click(client, url, page, save, new Dictionary<string, string> { [box] = newName }));
        }

        private string Calendar(string name)
        {
            return Path.Combine(_site.DataRoot, "Controls", "Calendars", name);
        }
    }
}
