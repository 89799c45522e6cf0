using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// The alarm zones: arming and disarming the sample zone "Haus" (code 0000) on the keypad of
    /// its tab in ~/Panels/Computer/Assistants/Alarm/ConfigAlarms.aspx; the mobile alarm pages,
    /// which the free version lacks.
    /// </summary>
    [Collection("Site")]
    public class AlarmZoneTests
    {
        private const string Page = "Panels/Computer/Assistants/Alarm/ConfigAlarms.aspx";
        private const string Zone = "Controls/AlarmZones/Haus";
        private readonly SiteFixture _site;

        public AlarmZoneTests(SiteFixture site)
        {
            _site = site;
        }

        private string Command
        {
            get
            {
                string file = Path.Combine(_site.DataRoot, Zone, "Command.txt");
                return File.Exists(file) ? File.ReadAllText(file) : null;
            }
        }

        private async Task<WebForm> TypeOnKeypadAsync(string function, string code)
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Page);
            await form.ClickAsync(function);
            await form.ClickAsync("ButtonOK", new Dictionary<string, string> { ["HiddenFieldKeyPadEntry"] = code });
            return form;
        }

        [Fact]
        public async Task ArmingWithTheZoneCodeGivesTheZoneItsCommand()
        {
            try
            {
                await TypeOnKeypadAsync("ButtonArmed", "0000");

                Assert.Equal("Activate", Command);
            }
            finally
            {
                _site.DeleteProperty(Zone, "Command");
            }
        }

        [Fact]
        public async Task DisarmingWithTheZoneCodeGivesTheZoneItsCommand()
        {
            try
            {
                await TypeOnKeypadAsync("ButtonDisarm", "0000");

                Assert.Equal("Deactivate", Command);
            }
            finally
            {
                _site.DeleteProperty(Zone, "Command");
            }
        }

        [Fact]
        public async Task AWrongCodeIsRefused()
        {
            WebForm form = await TypeOnKeypadAsync("ButtonDisarm", "1234");

            Assert.Null(Command);
            Assert.Contains("altavioAlert(", form.Body);
        }

        [Fact]
        public async Task TheZoneTabIsClosedToALevelBelowItsRight()
        {
            _site.WriteProperty("System/Security/UserRights", "AlarmZone_Show", "5");
            _site.WriteProperty("Sensors/MMIs/AlarmLevel5/Security", "ActUserLevel", "5");
            try
            {
                HttpResponseMessage refused = await _site.NewClient().GetAsync(Page);
                HttpResponseMessage allowed = await _site.NewClient().GetAsync(Page + "?MMIName=AlarmLevel5");

                Assert.Equal(HttpStatusCode.Redirect, refused.StatusCode);
                Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", refused.Headers.Location.ToString());
                Assert.Equal(HttpStatusCode.OK, allowed.StatusCode);
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserRights", "AlarmZone_Show");
            }
        }

        [Theory]
        [InlineData("mobile/Assistants/AlarmZones/AlarmZones.aspx")]
        [InlineData("mobile/Assistants/AlarmZones/AlarmZone.aspx?id=Haus")]
        public async Task TheFreeVersionRefusesTheMobileAlarmPages(string page)
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(page);

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
