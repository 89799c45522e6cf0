using System.Collections.Generic;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.Calendars
{
    /// <summary>
    /// A calendar's entries (~/Panels/Computer/Assistants/Calendar/ConfigCalendars.aspx): a new entry
    /// comes back in the partial answer the browser's click gets, and an entry's function is listed
    /// from the functions the calendar's tab looks it up in (Controls/Functions/Functions).
    /// </summary>
    [Collection("Site")]
    public class CalendarEntryTests
    {
        private const string CalendarsPage = "Panels/Computer/Assistants/Calendar/ConfigCalendars.aspx";
        private readonly SiteFixture _site;

        public CalendarEntryTests(SiteFixture site)
        {
            _site = site;
        }

        /// <summary>The field-name start of the tab whose description box holds the description.</summary>
        private static string Tab(WebForm page, string description)
        {
            return Regex.Match(page.Html, "value=\"" + description + "\" name=\"([^\"]*\\$ConfigTab\\$ctl01\\$)ConfigRowDescription").Groups[1].Value;
        }

        [Fact]
        public async Task ANewEntryShowsItsFieldsInThePartialAnswer()
        {
            _site.WriteProperty("Controls/Calendars/Appointments", "Description", "New appointments");
            HttpClient client = _site.NewClient();
            WebForm page = await WebForm.OpenAsync(client, CalendarsPage);
            string entries = Tab(page, "New appointments") + "ConfigRowEntries$ctl00$";
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");

            // As the browser sends the button's click inside the entries' update panel.
            await page.ClickAsync(entries + "ButtonNewEntry$ImageButton", new Dictionary<string, string>
            {
                ["ctl00$MainScriptManager"] = entries + "UpdatePanelEntries|" + entries + "ButtonNewEntry$ImageButton"
            });

            Assert.Contains("name=\"" + entries + "ControlID_0$TextBoxDate\"", page.Html);
        }

        [Fact]
        public async Task AnEntrysFunctionIsListedFromTheFunctions()
        {
            _site.WriteProperty("Controls/Functions/Functions/Watering", "Prg", "RelaisOn \"SampleRelais\"");
            _site.WriteProperty("Controls/Calendars/GardenDays", "Description", "Garden days");
            _site.WriteProperty("Controls/Calendars/GardenDays", "CalendarData", "01.05.2027;07:00;Watering");

            WebForm page = await WebForm.OpenAsync(_site.NewClient(), CalendarsPage);

            string functions = Regex.Match(page.Html, "<select name=\"" + Regex.Escape(Tab(page, "Garden days")) + "[^\"]*ListBoxFunctions\".*?</select>", RegexOptions.Singleline).Value;
            Assert.Contains("selected=\"selected\" value=\"Watering\"", functions);
            Assert.DoesNotContain("<b>Watering</b>", page.Html);
        }

        [Fact]
        public async Task SavingKeepsAnEntrysParameterAsItIs()
        {
            _site.WriteProperty("Controls/Functions/Functions/Watering", "Prg", "RelaisOn \"SampleRelais\"");
            _site.WriteProperty("Controls/Calendars/LawnDays", "Description", "Lawn days");
            _site.WriteProperty("Controls/Calendars/LawnDays", "CalendarData", "02.06.2027;08:15;Watering;front lawn");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), CalendarsPage);
            string tab = Tab(page, "Lawn days");
            string entry = tab + "ConfigRowEntries$ctl00$ControlID_Line0$";

            await page.ClickAsync(tab.Substring(0, tab.Length - "ctl01$".Length) + "ButtonSave1$ImageButton", new Dictionary<string, string>
            {
                [entry + "ListBoxHour"] = "08",
                [entry + "ListBoxMinute"] = "15",
                [entry + "ListBoxFunctions"] = "Watering"
            });

            Assert.Equal("02.06.2027;08:15;Watering;front lawn", _site.ReadProperty("Controls/Calendars/LawnDays", "CalendarData"));
        }
    }
}
