using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Calendars
{
    /// <summary>
    /// The calendars page ~/Panels/Computer/Assistants/Calendar/ConfigCalendars.aspx, used over HTTP
    /// in the served site as a user does: a calendar made with the New tab, an entry added and saved
    /// into the calendar node (Controls/Calendars/&lt;name&gt;/CalendarData).
    /// </summary>
    [Collection("Site")]
    public class CalendarsTests
    {
        private const string CalendarsPage = "Panels/Computer/Assistants/Calendar/ConfigCalendars.aspx";
        private const string NewTab = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ConfigTabNew$ctl01$";
        private readonly SiteFixture _site;

        public CalendarsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task EntrySavedLandsInTheCalendarAndShows()
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(CalendarsPage);
            HttpResponseMessage created = await CreateCalendar(client, page, "Vacation", "School vacation");
            Assert.Equal(HttpStatusCode.Redirect, created.StatusCode);
            string calendar = Path.Combine(_site.DataRoot, "Controls", "Calendars", "Vacation");
            Assert.True(Directory.Exists(calendar));

            // The calendar's tab: the one whose description box holds the description given.
            page = await client.GetStringAsync(CalendarsPage);
            string tab = Regex.Match(page, "value=\"School vacation\" name=\"([^\"]*\\$ConfigTab\\$)ctl01\\$ConfigRowDescription").Groups[1].Value;
            Assert.NotEmpty(tab);
            page = await Post(client, page, Click(tab + "ctl01$ConfigRowEntries$ctl00$ButtonNewEntry$ImageButton"));

            string entry = tab + "ctl01$ConfigRowEntries$ctl00$ControlID_0$";
            var fields = Click(tab + "ButtonSave1$ImageButton");
            fields[entry + "TextBoxDate"] = "24.12.2026";
            fields[entry + "ListBoxHour"] = "07";
            fields[entry + "ListBoxMinute"] = "30";
            fields[entry + "ListBoxFunctions"] = "";
            await Post(client, page, fields);

            Assert.Equal("24.12.2026;07:30;;", File.ReadAllText(Path.Combine(calendar, "CalendarData.txt")).Trim('\uFEFF').Trim());
            page = await client.GetStringAsync(CalendarsPage);
            Assert.Matches("value=\"24.12.2026\" name=\"[^\"]*ControlID_Line0\\$TextBoxDate\"", page);
            Assert.Matches("selected=\"selected\" value=\"07\"", page);
        }

        [Fact]
        public async Task CalendarOfAnExistingNameIsRefused()
        {
            _site.WriteProperty("Controls/Calendars/Workdays", "Description", "");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(CalendarsPage);

            // Names differing only in case count as the same: the page stays, no second node is made.
            HttpResponseMessage response = await CreateCalendar(client, page, "workdays", "");
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Controls", "Calendars", "workdays")));
        }

        private static Task<HttpResponseMessage> CreateCalendar(HttpClient client, string page, string name, string description)
        {
            var fields = Click(NewTab + "ConfigRowCreateCalendar$ctl00$ButtonCreateCalendar$ImageButton");
            fields[NewTab + "ConfigRowName$ctl00$TextBoxName"] = name;
            fields[NewTab + "ConfigRowDescription$ctl00$TextBoxDescription"] = description;
            return client.PostAsync(CalendarsPage, Form(page, fields));
        }

        private static async Task<string> Post(HttpClient client, string page, Dictionary<string, string> fields)
        {
            HttpResponseMessage response = await client.PostAsync(CalendarsPage, Form(page, fields));
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            return await response.Content.ReadAsStringAsync();
        }

        private static Dictionary<string, string> Click(string imageButton)
        {
            return new Dictionary<string, string> { [imageButton + ".x"] = "5", [imageButton + ".y"] = "5" };
        }

        private static FormUrlEncodedContent Form(string page, Dictionary<string, string> fields)
        {
            fields["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE");
            fields["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION");
            return new FormUrlEncodedContent(fields);
        }

        private static string Hidden(string page, string id)
        {
            return Regex.Match(page, "id=\"" + id + "\" value=\"([^\"]*)\"").Groups[1].Value;
        }
    }
}
