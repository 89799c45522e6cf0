using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Panels;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>
    /// The device pop-ups opened as a map element links them (ShowMap: ?path=\Actors\...&amp;divid=&amp;imgsrc=)
    /// and operated by their buttons.
    /// </summary>
    [Collection("Site")]
    public class MapElementPopUpTests
    {
        private const string Assistants = "Panels/Computer/Assistants/";
        private readonly SiteFixture _site;

        public MapElementPopUpTests(SiteFixture site)
        {
            _site = site;
        }

        private static string MapLink(string page, string path)
        {
            return Assistants + page + "?path=" + WebUtility.UrlEncode(path) + "&divid=Element1&imgsrc=" + WebUtility.UrlEncode("/Visi2/img/x.png");
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        private async Task<WebForm> Click(string url, string button, Dictionary<string, string> values = null)
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), url);
            Assert.True(form.Response.StatusCode == HttpStatusCode.OK, form.Body);
            var all = new Dictionary<string, string>();
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                all[form.Field(value.Key)] = value.Value;
            }
            string name = form.Field(button);
            Assert.NotEqual(string.Empty, name);
            if (name.EndsWith("$ImageButton"))
            {
                await form.PostAsync(all, name);
            }
            else
            {
                all[name] = string.Empty;
                await form.PostAsync(all);
            }
            Assert.True(form.Response.StatusCode == HttpStatusCode.OK, form.Body);
            return form;
        }

        [Fact]
        public async Task TheDimmerPopUpSwitchesTheDimmerItsLinkNamesOn()
        {
            // Off, the slider and a path out of the data root: DevicePopUpTests.
            await Click(MapLink("SetDimmer/PopUpDimmer.aspx", "\\Actors\\Dimmer\\SampleDimmer"), "ButtonEin$ImageButton");

            Assert.Equal("255", Read("Actors/Dimmer/SampleDimmer", "ProcValue"));
        }

        [Fact]
        public async Task ThePushButtonPopUpRunsTheButtonsProgramsAndOpensItsSettings()
        {
            // The sample's push button has a short-press program only; the long-press one is written into the
            // test's data copy (the settings page's program tab, ConfigTaster.aspx, did not store it when tried).
            _site.WriteProperty("Sensors/Switch/SampleSwitch", "Prg_Long", "RelaisOff \"SampleRelais\"");
            string url = MapLink("SetTaster/PopUpTaster.aspx", "\\Sensors\\Switch\\SampleSwitch");

            await Click(url, "ContentPlaceHolder$ctl01$ImageButton");
            Assert.Equal("1", Read("Actors/Relais/SampleRelais", "ProcValue"));
            await Click(url, "ContentPlaceHolder$ctl03$ImageButton");
            Assert.Equal("0", Read("Actors/Relais/SampleRelais", "ProcValue"));

            WebForm settings = await Click(url, "ButtonCfg$ImageButton");
            Assert.Contains("top.setUrlOfCurrentIframe('/Visi2/Panels/Computer/Assistants/SetTaster/ConfigTaster.aspx?entryname=SampleSwitch", settings.Body);
            HttpResponseMessage config = await _site.NewClient().GetAsync(Assistants + "SetTaster/ConfigTaster.aspx?entryname=SampleSwitch&BackAds=");
            Assert.Equal(HttpStatusCode.OK, config.StatusCode);

            HttpResponseMessage outside = await _site.NewClient().GetAsync(MapLink("SetTaster/PopUpTaster.aspx", "\\Sensors\\..\\..\\Outside"));
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", outside.Headers.Location.ToString());
        }

        [Fact]
        public async Task TheShutterPopUpsButtonsMoveAndStopTheShutter()
        {
            string url = MapLink("SetStoren/PopUpShutter.aspx", "\\Actors\\Shutter\\FS20 Awning");

            await Click(url, "ButtonAb$ImageButton");
            Assert.Equal("0", Read("Actors/Shutter/FS20 Awning", "ProcHeight"));
            await Click(url, "ButtonAuf$ImageButton");
            Assert.Equal("255", Read("Actors/Shutter/FS20 Awning", "ProcHeight"));
            await Click(url, "ButtonStop$ImageButton");
            Assert.Equal("-1", Read("Actors/Shutter/FS20 Awning", "ProcHeight"));
        }
    }
}
