using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// The desktop time-switch list ~/Panels/Computer/Assistants/TimeSwitch/TimeSwitch.aspx: the
    /// switches of Controls/TimeSwitch, a new switch from its pop-up, a time saved from its time pop-up and its style sheet.
    /// </summary>
    [Collection("Site")]
    public class TimeSwitchListTests
    {
        private const string List = "Panels/Computer/Assistants/TimeSwitch/TimeSwitch.aspx";
        private readonly SiteFixture _site;

        public TimeSwitchListTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ANewSwitchIsMadeFromThePopUpAndListed()
        {
            HttpClient client = _site.NewClient();
            WebForm list = await WebForm.OpenAsync(client, List);
            Assert.Contains(">Garden lights</span>", list.Html);

            // A typed name is the new switch's description; with none it is listed by its folder's name,
            // as on the sun-switch list.
            string folder = Path.Combine(_site.DataRoot, "Controls", "TimeSwitch");
            foreach (string name in new[] { "Porch lights", "" })
            {
                string[] before = Directory.GetDirectories(folder);
                await list.ClickAsync(list.Field("ButtonCreateNew$ImageButton"));
                HttpResponseMessage saved = await list.ClickAsync(list.Field("SaveClicked$ImageButton"), new Dictionary<string, string> { [list.Field("InputTextbox")] = name });

                Assert.Equal(HttpStatusCode.Redirect, saved.StatusCode);
                string made = Directory.GetDirectories(folder).Except(before).Single();
                Assert.Equal(name, File.Exists(Path.Combine(made, "Description.txt")) ? _site.ReadProperty(made, "Description") : "");
                list = await WebForm.OpenAsync(client, List);
                Assert.Contains(">" + (name == "" ? Path.GetFileName(made) : name) + "</span>", list.Html);
            }
        }

        [Fact]
        public async Task TheTimePopUpSavesItsTimeToItsSwitch()
        {
            _site.WriteProperty("Controls/TimeSwitch/Pond", "Times", "08:00;09:00");
            WebForm list = await WebForm.OpenAsync(_site.NewClient(), List);

            // A click on the entry's on time posts its update panel with that time.
            string entry = Regex.Match(list.Html, "id=\"(\\w+)_HiddenFieldTimeSwitchName\"[^>]*value=\"Pond\"").Groups[1].Value;
            await list.PostAsync(new Dictionary<string, string> { ["__EVENTTARGET"] = entry + "_UpdatePanelEntry", ["__EVENTARGUMENT"] = "08:00" });
            HttpResponseMessage saved = await list.ClickAsync(list.Field("ButtonSaveTime$ImageButton"), new Dictionary<string, string>
            {
                [list.Field("ListBoxHourFrom")] = "07",
                [list.Field("ListBoxMinuteFrom")] = "15",
                [list.Field("ListBoxHourTo")] = "09",
                [list.Field("ListBoxMinuteTo")] = "00",
            });

            Assert.Equal(HttpStatusCode.Redirect, saved.StatusCode);
            Assert.Equal("07:15;09:00", _site.ReadProperty("Controls/TimeSwitch/Pond", "Times"));
        }

        /// <summary>The list's style sheet: the list links it and the site serves it with its entries' rules.</summary>
        [Fact]
        public async Task TheListsStyleSheetIsServed()
        {
            HttpClient client = _site.NewClient();
            string list = await client.GetStringAsync(List);
            string href = Regex.Match(list, "href=\"/Visi2/(css/timeswitch/[^\"]+)\"").Groups[1].Value;

            HttpResponseMessage sheet = await client.GetAsync(href);

            Assert.Equal(HttpStatusCode.OK, sheet.StatusCode);
            Assert.Contains(".timeswitch-entry .icon {", await sheet.Content.ReadAsStringAsync());
        }
    }
}
