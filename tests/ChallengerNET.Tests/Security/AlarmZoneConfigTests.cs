using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// ~/Panels/Computer/Assistants/Alarm/ConfigAlarmZone.aspx on the sample zone "Haus" (code
    /// 0000), reached as a user reaches it: the configure key and the code on the keypad of the
    /// zone's tab in ConfigAlarms.aspx. Its sections tab adds a section, saves the section rows
    /// (AlarmSectionEntry.ascx) and edits a section in PopUpEditAlarmSection.ascx.
    /// </summary>
    [Collection("Site")]
    public class AlarmZoneConfigTests
    {
        private const string Sections = "Controls/AlarmZones/Haus/Sections";
        private readonly SiteFixture _site;

        public AlarmZoneConfigTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string section, string name)
        {
            string file = Path.Combine(_site.DataRoot, Sections, section, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).TrimStart('\uFEFF') : null;
        }

        /// <summary>
        /// Opens the zone's configuration page with the code typed on the keypad, with one new
        /// section added through the page's pop-up.
        /// </summary>
        private async Task<BrowserForm> OpenWithNewSectionAsync(string section)
        {
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync("Panels/Computer/Assistants/Alarm/ConfigAlarms.aspx");
            await form.ClickAsync("ButtonConfig");
            await form.ClickAsync("ButtonOK", new Dictionary<string, string> { ["HiddenFieldKeyPadEntry"] = "0000" });
            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            string location = form.Response.Headers.Location.ToString();
            await form.GetAsync(location.Substring(location.IndexOf("Panels/")));
            await form.ClickAsync("AddNewSectionButton");
            await form.ClickAsync("PopUpNew$SaveClicked", new Dictionary<string, string> { ["PopUpNew$InputTextbox"] = section });
            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            await form.GetAsync(form.Url);
            return form;
        }

        private void DeleteSection(string section)
        {
            string folder = Path.Combine(_site.DataRoot, Sections, section);
            if (Directory.Exists(folder))
            {
                Directory.Delete(folder, true);
            }
        }

        private static string Row(BrowserForm form, string section)
        {
            string label = form.Body.Substring(0, form.Body.IndexOf(">" + section + "</span>"));
            string[] id = label.Substring(label.LastIndexOf("id=\"")).Split('_');
            return id[id.Length - 2] + "$";
        }

        [Fact]
        public async Task AddingASectionAndSavingItsRowWritesTheSection()
        {
            try
            {
                BrowserForm form = await OpenWithNewSectionAsync("Garten");
                Assert.Equal("Garten", Read("Garten", "Description"));

                string row = Row(form, "Garten");
                await form.ClickAsync("ConfigTabSections$ButtonSave1", new Dictionary<string, string>
                {
                    [row + "redundencySlection$ActValue"] = "3",
                    [row + "SectionSlection$ActValue"] = "2",
                    [row + "SectionPositionSlection$ActValue"] = "5",
                });

                Assert.Equal("3", Read("Garten", "RedundanceCount"));
                Assert.Equal("2,5", Read("Garten", "SectionPosition"));
            }
            finally
            {
                DeleteSection("Garten");
            }
        }

        [Fact]
        public async Task TheSectionPopUpSavesDescriptionAndAutoResetAndRefusesAnAutoResetThatIsNoNumber()
        {
            try
            {
                BrowserForm form = await OpenWithNewSectionAsync("Tor");
                string row = Row(form, "Tor");
                await form.ClickAsync(row + "ButtonConfigSection");
                await form.ClickAsync(row + "popUpEditAlarmSection$SaveClicked", new Dictionary<string, string>
                {
                    [row + "popUpEditAlarmSection$InputTextbox"] = "Gartentor",
                    [row + "popUpEditAlarmSection$AutoResetTextBox"] = "30",
                });
                Assert.Equal("Gartentor", Read("Tor", "Description"));
                Assert.Equal("30", Read("Tor", "AutoResetTimeInSec"));

                await form.ClickAsync(row + "ButtonConfigSection");
                await form.ClickAsync(row + "popUpEditAlarmSection$SaveClicked", new Dictionary<string, string>
                {
                    [row + "popUpEditAlarmSection$AutoResetTextBox"] = "half a minute",
                });

                Assert.Equal("30", Read("Tor", "AutoResetTimeInSec"));
                Assert.Contains("altavioAlert(", form.Body);
            }
            finally
            {
                DeleteSection("Tor");
            }
        }

        [Fact]
        public async Task TheSectionPopUpSavesTheSectionItsUserOpened()
        {
            try
            {
                BrowserForm first = await OpenWithNewSectionAsync("Keller");
                BrowserForm second = await OpenWithNewSectionAsync("Dach");
                await first.GetAsync(first.Url);
                string keller = Row(first, "Keller");
                string dach = Row(second, "Dach");

                // Two users each open the pop-up of a section of their own; the first one saves.
                await first.ClickAsync(keller + "ButtonConfigSection");
                await second.ClickAsync(dach + "ButtonConfigSection");
                await first.ClickAsync(keller + "popUpEditAlarmSection$SaveClicked", new Dictionary<string, string>
                {
                    [keller + "popUpEditAlarmSection$InputTextbox"] = "Weinkeller",
                    [keller + "popUpEditAlarmSection$AutoResetTextBox"] = "30",
                });

                Assert.Equal("Weinkeller", Read("Keller", "Description"));
                Assert.Equal("Dach", Read("Dach", "Description"));
            }
            finally
            {
                DeleteSection("Keller");
                DeleteSection("Dach");
            }
        }

        [Fact]
        public async Task WithoutTheCodeTheZoneIsNotOpenedForEditing()
        {
            string zone = WebUtility.UrlEncode(Path.Combine(_site.DataRoot, "Controls/AlarmZones/Haus"));
            string body = await _site.NewClient().GetStringAsync("Panels/Computer/Assistants/Alarm/ConfigAlarmZone.aspx?AlarmZone=" + zone);

            Assert.Contains("altavioAlert(", body);
            Assert.Contains("window.location.href = 'ConfigAlarms.aspx';", body);
        }
    }
}
