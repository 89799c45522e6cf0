using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// ~/Panels/Computer/Assistants/SetAlarm/ConfigAlarm.aspx on alarm sensors of its own: the alarm
    /// tab saves the input modes and the auto reset, and connects an input to an alarm zone.
    /// </summary>
    [Collection("Site")]
    public class ConfigAlarmTests
    {
        private const string Config = "Panels/Computer/Assistants/SetAlarm/ConfigAlarm.aspx?entryname=";
        private readonly SiteFixture _site;

        public ConfigAlarmTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).TrimStart('\uFEFF') : null;
        }

        [Fact]
        public async Task SavingTheAlarmTabWritesTheInputModeAndTheAutoReset()
        {
            _site.WriteProperty("Sensors/Alarm/Window", "Alarm1Mode", "NO");
            _site.WriteProperty("Sensors/Alarm/Window", "AutoResetTime", "30");
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync(Config + "Window");
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);

            // The switch is a plain submit button (no image button to click).
            await form.ClickAsync("NoImageButton", new Dictionary<string, string> { ["BoolAlarm1Mode$BoolOnButton"] = string.Empty });
            await form.ClickAsync("ConfigTabAlarm$ButtonSave1", new Dictionary<string, string> { ["AutoResetTextBox"] = "45" });

            Assert.Equal("NC", Read("Sensors/Alarm/Window", "Alarm1Mode"));
            Assert.Equal("45", Read("Sensors/Alarm/Window", "AutoResetTime"));
        }

        [Fact]
        public async Task ConnectingAnInputToAZoneAddsTheSectionCommandToItsPrograms()
        {
            _site.WriteProperty("Sensors/Alarm/Gate", "Alarm1Mode", "NC");
            string section = Path.Combine(_site.DataRoot, "Controls", "AlarmZones", "Haus", "Sections", "Alarm_Gate_Alarm1");
            try
            {
                var form = new BrowserForm(_site.NewClient());
                await form.GetAsync(Config + "Gate");
                await form.ClickAsync("ConnectToAlarmZoneAlarm1$ButtonConnect",
                    new Dictionary<string, string> { ["ConnectToAlarmZoneAlarm1$ListBoxAlarmZones"] = "Haus" });

                Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
                Assert.Equal("AlarmSectionSet \"Haus\", \"Alarm_Gate_Alarm1\", 1", Read("Sensors/Alarm/Gate", "Prg_Alarm1"));
                Assert.Equal("AlarmSectionSet \"Haus\", \"Alarm_Gate_Alarm1\", 0", Read("Sensors/Alarm/Gate", "Prg_Alarm1Reset"));
                Assert.True(Directory.Exists(section));
            }
            finally
            {
                if (Directory.Exists(section))
                {
                    Directory.Delete(section, true);
                }
            }
        }

        [Fact]
        public async Task AnEntryOutsideTheAlarmFolderIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Config + "..%5C..%5CActors");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
