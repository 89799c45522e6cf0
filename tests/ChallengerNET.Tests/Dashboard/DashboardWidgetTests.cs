using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Dashboard
{
    /// <summary>
    /// The dashboard's widgets read and switch their devices through
    /// ~/Panels/Computer/Dashboard/WidgetAjax.aspx (the widget script posts its data as a JSON text).
    /// </summary>
    [Collection("Site")]
    public class DashboardWidgetTests
    {
        private readonly SiteFixture _site;

        public DashboardWidgetTests(SiteFixture site)
        {
            _site = site;
        }

        private async Task<string> CallAsync(string method, string data)
        {
            string json = "{\"data\":\"" + data.Replace("\"", "\\\"") + "\"}";
            HttpResponseMessage response = await _site.NewClient().PostAsync("Panels/Computer/Dashboard/WidgetAjax.aspx/" + method, new StringContent(json, Encoding.UTF8, "application/json"));
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            return await response.Content.ReadAsStringAsync();
        }

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).Trim() : null;
        }

        [Fact]
        public async Task TheRelayWidgetSwitchesAndShowsTheRelay()
        {
            _site.WriteProperty("Actors/Relais/Widget lamp", "ActValue", "0");

            Assert.Equal("{\"d\":\"[OK]\"}", await CallAsync("SetValue", "{\"type\":\"Relais\",\"entryName\":\"Widget lamp\",\"value\":\"true\"}"));
            Assert.Equal("1", Read("Actors/Relais/Widget lamp", "ProcValue"));
            Assert.Equal("{\"d\":\"true\"}", await CallAsync("UpdateWidget", "{\"type\":\"Relais\",\"entryName\":\"Widget lamp\"}"));
        }

        [Fact]
        public async Task TheDimmerSliderSetsTheDimmer()
        {
            _site.WriteProperty("Actors/Dimmer/Widget spot", "ActValue", "0");

            Assert.Equal("{\"d\":\"[OK]\"}", await CallAsync("SetDimmerValue", "{\"who\":\"Widget%20spot\",\"value\":\"40\"}"));
            Assert.Equal("40", Read("Actors/Dimmer/Widget spot", "ProcValue"));
        }

        [Fact]
        public async Task TheColourTemperatureSliderSetsTheDimmersTemperature()
        {
            _site.WriteProperty("Actors/Dimmer/Widget strip", "ActValue", "0");

            Assert.Equal("{\"d\":\"[OK]\"}", await CallAsync("SetColorTemperatureValue", "{\"who\":\"CT_Widget strip\",\"value\":\"3000\"}"));
            Assert.Equal("3000", Read("Actors/Dimmer/Widget strip", "ProcTemperature"));
        }

        [Fact]
        public async Task TheDirectorWidgetSetsAndShowsItsValue()
        {
            _site.WriteProperty("Actors/Directors/Widget heating", "ProcValue", "20");

            Assert.Equal("{\"d\":\"20\"}", await CallAsync("UpdateWidget", "{\"type\":\"Director\",\"entryName\":\"Widget heating\"}"));
            Assert.Equal("{\"d\":\"[OK]\"}", await CallAsync("SetValue", "{\"type\":\"Director\",\"entryName\":\"Widget heating\",\"value\":\"21.5\"}"));
            Assert.Equal("21.5", Read("Actors/Directors/Widget heating", "ProcValue"));
        }

        [Fact]
        public async Task AValueThatIsNoNumberIsRefused()
        {
            _site.WriteProperty("Actors/Dimmer/Widget bulb", "ProcValue", "10");

            Assert.Equal("{\"d\":\"[ERR]: invalid value\"}", await CallAsync("SetDimmerValue", "{\"who\":\"Widget bulb\",\"value\":\"40,5\"}"));
            Assert.Equal("10", Read("Actors/Dimmer/Widget bulb", "ProcValue"));
        }

        [Fact]
        public async Task AnUnknownDeviceIsNotFound()
        {
            Assert.Equal("{\"d\":\"[ERR]: not found\"}", await CallAsync("SetDimmerValue", "{\"who\":\"Nowhere\",\"value\":\"40\"}"));
        }
    }
}
