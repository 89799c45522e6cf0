using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// The mobile time-switch list ~/mobile/Assistants/Timeswitch/Timeswitch.aspx, requested over
    /// HTTP from the served site, on time switches saved in the data root (Controls/TimeSwitch).
    /// </summary>
    [Collection("Site")]
    public class MobileTimeSwitchListTests
    {
        private const string ListPage = "mobile/Assistants/Timeswitch/Timeswitch.aspx";
        private readonly SiteFixture _site;

        public MobileTimeSwitchListTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavedEntryShowsWithItsNextSwitchingTime()
        {
            // Active only tomorrow (Days: 1 = Sunday ... 7 = Saturday): the next switch is the
            // first on time, tomorrow.
            DateTime tomorrow = DateTime.Now.AddDays(1);
            SaveTimeSwitch("Orchard", ((int)tomorrow.DayOfWeek + 1).ToString(), "07:00;19:30");

            HttpResponseMessage response = await _site.NewClient().GetAsync(ListPage);
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            string page = await response.Content.ReadAsStringAsync();
            string entry = EntryPrefix(page, "Orchard");
            Assert.Equal("07:00", Span(page, entry + "TimeStatus_LabelStatusNext"));
            Assert.EndsWith(", " + tomorrow.Day + "." + tomorrow.Month, Span(page, entry + "TimeStatus_LabelStatusNextDate"));
            Assert.Matches("id=\"" + entry + "Span" + tomorrow.DayOfWeek + "\" class=\"selected\"", page);
            Assert.Matches("id=\"" + entry + "Span" + DateTime.Now.DayOfWeek + "\" class=\"\"", page);
            // The entry's times, on and off.
            Assert.Matches(entry + "ctl\\d+_LabelLeft\"[^>]*>07:00<", page);
            Assert.Matches(entry + "ctl\\d+_LabelRight\"[^>]*>19:30<", page);
        }

        [Fact]
        public async Task LongNameIsCutAfter23Characters()
        {
            SaveTimeSwitch("AnEvenLongerTimeSwitchName", "1,2,3,4,5,6,7", "06:15");

            string page = await _site.NewClient().GetStringAsync(ListPage);
            Assert.NotEmpty(EntryPrefix(page, "AnEvenLongerTimeSwitchN..."));
        }

        [Fact]
        public async Task SettingsButtonOpensTheEntrysConfiguration()
        {
            SaveTimeSwitch("Porch", "1,2,3,4,5,6,7", "18:00;23:00");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(ListPage);
            string button = EntryPrefix(page, "Porch").Replace('_', '$') + "ButtonGotoConfig$ImageButton";

            HttpResponseMessage response = await client.PostAsync(ListPage, new FormUrlEncodedContent(new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
                [button + ".x"] = "5",
                [button + ".y"] = "5",
            }));
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx?id=Porch", response.Headers.Location.ToString());
        }

        private void SaveTimeSwitch(string name, string days, string times)
        {
            string node = "Controls/TimeSwitch/" + name;
            _site.WriteProperty(node, "Days", days);
            _site.WriteProperty(node, "Times", times);
        }

        /// <summary>
        /// The client-id prefix of the list entry whose title is name.
        /// </summary>
        private static string EntryPrefix(string page, string name)
        {
            return Regex.Match(page, "id=\"(ctl00_ContentPlaceHolder_ctl\\d+_)TimeswitchEntry_TextLabel\"[^>]*>" + Regex.Escape(name) + "<").Groups[1].Value;
        }

        private static string Span(string page, string id)
        {
            Match span = Regex.Match(page, "<span id=\"" + id + "\"[^>]*>([^<]*)</span>");
            Assert.True(span.Success, id);
            return span.Groups[1].Value;
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
