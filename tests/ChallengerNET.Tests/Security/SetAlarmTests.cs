using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// ~/Panels/Computer/Assistants/SetAlarm/PopUpAlarm.aspx on an alarm sensor of its own: its
    /// buttons set the sensor's alarm and run the sensor's alarm program through the ScriptRunner.
    /// </summary>
    [Collection("Site")]
    public class SetAlarmTests
    {
        private const string PopUp = "Panels/Computer/Assistants/SetAlarm/PopUpAlarm.aspx?path=%5CSensors%5CAlarm%5C";
        private readonly SiteFixture _site;

        public SetAlarmTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).Trim('\uFEFF', ' ', '\r', '\n') : null;
        }

        [Fact]
        public async Task TheAlarmButtonsArmAndDisarmTheSensorAndRunItsPrograms()
        {
            _site.WriteProperty("Sensors/Alarm/Door", "Prg_Alarm1", "RelaisOn \"Siren\"");
            _site.WriteProperty("Sensors/Alarm/Door", "Prg_Alarm1Reset", "RelaisOff \"Siren\"");
            _site.WriteProperty("Actors/Relais/Siren", "Description", "Siren");

            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync(PopUp + "Door");
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            // The first button raises alarm 1, the second (next row) resets it.
            await form.ClickAsync("ContentPlaceHolder$ctl01");
            Assert.Equal("1", Read("Sensors/Alarm/Door", "Alarm1"));
            Assert.Equal("1", Read("Actors/Relais/Siren", "ProcValue"));

            await form.GetAsync(PopUp + "Door");
            await form.ClickAsync("ContentPlaceHolder$ctl03");
            Assert.Equal("0", Read("Sensors/Alarm/Door", "Alarm1"));
            Assert.Equal("0", Read("Actors/Relais/Siren", "ProcValue"));
        }

        [Fact]
        public async Task APathOutOfTheDataRootIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(PopUp.Replace("Sensors%5CAlarm%5C", "..%5C..%5C") + "etc");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
