using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Panels
{
    /// <summary>
    /// Operating the house on a visualisation panel: the panel page posts a click of an element to
    /// ~/Panels/Computer/Panel/AjaxUpdate.aspx, which runs the element's program.
    /// </summary>
    [Collection("Site")]
    public class PanelTests
    {
        private readonly SiteFixture _site;

        public PanelTests(SiteFixture site)
        {
            _site = site;
        }

        private async Task<string> ClickAsync(string info)
        {
            var body = new StringContent("{\"info\":\"" + info + "\"}", Encoding.UTF8, "application/json");
            HttpResponseMessage response = await _site.NewClient().PostAsync("Panels/Computer/Panel/AjaxUpdate.aspx/ClickPanelElement", body);
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            return await response.Content.ReadAsStringAsync();
        }

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).Trim() : null;
        }

        [Fact]
        public async Task ClickingAButtonRunsItsProgram()
        {
            _site.WriteProperty("Actors/Relais/Panel lamp", "ActValue", "0");
            _site.WriteProperty("Panels/PC_Web/Ground/Objects/Lamp button", "PrgClick", "RelaisOn \"Panel lamp\"");
            _site.WriteProperty("Panels/PC_Web/Ground/Objects/Lamp button", "PrgPress", "RelaisOff \"Panel lamp\"");

            string answer = await ClickAsync("Ground|Lamp%20button|Button|mouseup");

            Assert.Contains("Lamp button", answer);
            Assert.Equal("1", Read("Actors/Relais/Panel lamp", "ProcValue"));
        }

        [Fact]
        public async Task SlidingPassesThePositionToTheProgram()
        {
            _site.WriteProperty("Actors/Dimmer/Panel spot", "ActValue", "0");
            _site.WriteProperty("Panels/PC_Web/Ground/Objects/Spot slider", "SliderClick", "SetDimmerValue \"Panel spot\", VALUE * 255, 0");

            await ClickAsync("Ground|Spot%20slider|Slider|0.5");

            Assert.Equal("128", Read("Actors/Dimmer/Panel spot", "ProcValue"));
        }

        [Fact]
        public async Task AnElementOutsideThePanelIsNotRun()
        {
            _site.WriteProperty("Actors/Relais/Outside lamp", "ActValue", "0");
            _site.WriteProperty("Panels/PC_Web/Ground/Outside", "PrgClick", "RelaisOn \"Outside lamp\"");

            string answer = await ClickAsync("Ground|..%2FOutside|Button|click");

            Assert.Equal("{\"d\":\"\"}", answer);
            Assert.Null(Read("Actors/Relais/Outside lamp", "ProcValue"));
        }
    }
}
