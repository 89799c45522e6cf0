using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>
    /// The device pop-ups in the served site, opened as the map opens them (?path=\Actors\...)
    /// and operated by their buttons.
    /// </summary>
    [Collection("Site")]
    public class DevicePopUpTests
    {
        private const string Assistants = "Panels/Computer/Assistants/";
        private readonly SiteFixture _site;

        public DevicePopUpTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheRelayPopUpShowsWhetherTheRelayIsOn()
        {
            _site.WriteProperty("Actors/Relais/Porch light", "ProcValue", "1");

            string page = await Get(Assistants + "SetRelais/PopUpRelais.aspx?path=" + Path("\\Actors\\Relais\\Porch light"));

            Assert.Contains("','true');", page);
            Assert.Contains("entryName=\"Porch light\"", page);
        }

        [Fact]
        public async Task TheRelayPopUpsConfigurationReturnsToThePageItWasOpenedFrom()
        {
            string popUp = Assistants + "SetRelais/PopUpRelais.aspx?path=" + Path("\\Actors\\Relais\\Porch light");
            HttpClient client = _site.NewClient();
            client.DefaultRequestHeaders.Referrer = new Uri(client.BaseAddress, "Panels/Computer/Map/ShowMap.aspx?map=Ground");
            Scenes.WebForm form = await Scenes.WebForm.OpenAsync(client, popUp);
            // Another user opens the same pop-up from another page meanwhile.
            HttpClient other = _site.NewClient();
            other.DefaultRequestHeaders.Referrer = new Uri(other.BaseAddress, "Panels/Computer/Map/ShowMap.aspx?map=Cellar");
            await other.GetAsync(popUp);

            await form.ClickAsync(form.Field("ButtonCfg$ImageButton"));

            Match link = Regex.Match(form.Html, "top\\.setUrlOfCurrentIframe\\('([^']*)'\\)");
            Assert.True(link.Success, form.Html);
            Assert.Contains("Ground", link.Groups[1].Value);
        }

        [Fact]
        public async Task TheDimmerPopUpSwitchesTheDimmerOffThroughTheScriptEngine()
        {
            _site.WriteProperty("Actors/Dimmer/Desk lamp", "ActValue", "100");
            _site.WriteProperty("Actors/Dimmer/Desk lamp", "ProcValue", "100");

            string answer = await Click(Assistants + "SetDimmer/PopUpDimmer.aspx?path=" + Path("\\Actors\\Dimmer\\Desk lamp"), "ButtonAus$ImageButton");

            Assert.Equal("0", _site.ReadProperty("Actors/Dimmer/Desk lamp", "ProcValue"));
            Assert.Equal("250", _site.ReadProperty("Actors/Dimmer/Desk lamp", "ProcSpeed"));
            Assert.Contains("parent.hidePopup();", answer);
        }

        [Fact]
        public async Task TheDimmerSliderSetsTheBrightness()
        {
            _site.WriteProperty("Actors/Dimmer/Sofa lamp", "ActValue", "0");

            await Click(Assistants + "SetDimmer/PopUpDimmer.aspx?path=" + Path("\\Actors\\Dimmer\\Sofa lamp"), "Slider$ButtonClick",
                new Dictionary<string, string> { ["Slider$ActValue"] = "128" });

            Assert.Equal("128", _site.ReadProperty("Actors/Dimmer/Sofa lamp", "ProcValue"));
        }

        [Fact]
        public async Task TheDimmerPopUpRefusesAPathOutOfTheDataRoot()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Assistants + "SetDimmer/PopUpDimmer.aspx?path=" + Path("\\Actors\\..\\..\\Outside"));

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task TheVideoPopUpRunsTheConsumersProgram()
        {
            _site.WriteProperty("Actors/Relais/Beamer power", "ProcValue", "0");
            _site.WriteProperty("Actors/MediaConsumer/HallBeamer", "Prg_On", "RelaisOn \"Beamer power\"");

            await Click(Assistants + "SetVideo/PopUpVideo.aspx?path=" + Path("\\Actors\\MediaConsumer\\HallBeamer"), "ButtonConsumerOn$ImageButton");

            Assert.Equal("1", _site.ReadProperty("Actors/Relais/Beamer power", "ProcValue"));
        }

        [Fact]
        public async Task TheIndicatorPopUpSetsItsValue()
        {
            _site.WriteProperty("Actors/Indicators/Alarm lamp", "SetValue", "0");

            await Click(Assistants + "SetIndicator/PopUpIndicator.aspx?path=" + Path("\\Actors\\Indicators\\Alarm lamp"), "ButtonPreset1$ImageButton");

            Assert.Equal("1", _site.ReadProperty("Actors/Indicators/Alarm lamp", "SetValue"));
        }

        [Fact]
        public async Task TheItemPopUpShowsWhereTheItemIs()
        {
            _site.WriteProperty("Sensors/Items/Bike keys", "ActPosition", "50.1;8.6");

            string page = await Get(Assistants + "SetItem/PopUpItem.aspx?path=" + Path("\\Sensors\\Items\\Bike keys"));

            Assert.Contains("50.10000,8.60000", page);
        }

        [Fact]
        public async Task TheConfigurationButtonOpensTheDevicesConfigurationPage()
        {
            _site.WriteProperty("Sensors/Reader/Front door", "Description", "Reader");

            string answer = await Click(Assistants + "SetReader/PopUpReader.aspx?path=" + Path("\\Sensors\\Reader\\Front door"), "ButtonCfg$ImageButton");

            Assert.Contains("top.setUrlOfCurrentIframe('/Visi2/Panels/Computer/Assistants/SetReader/ConfigReader.aspx?entryname=Front+door", answer);
        }

        [Fact]
        public async Task ThePushButtonPopUpOffersTheButtonsActions()
        {
            _site.WriteProperty("Sensors/Switch/Stairs button", "Prg_Short", "x = 1");
            _site.WriteProperty("Sensors/Switch/Stairs button", "Prg_Long", "y = 1");

            string page = await Get(Assistants + "SetTaster/PopUpTaster.aspx?path=" + Path("\\Sensors\\Switch\\Stairs button"));

            Assert.Equal(2, Regex.Matches(page, "name=\"ctl00\\$ContentPlaceHolder\\$ctl\\d+\\$ImageButton\"").Count);
            Assert.DoesNotContain("No actions available", page);
        }

        [Theory]
        [InlineData("SetVehicle/PopUpVehicle.aspx", "Sensors/Vehicles/Van")]
        [InlineData("SetRCU/PopUpRCU.aspx", "Sensors/RCU/Remote")]
        [InlineData("SetDetector/PopUpDetector.aspx", "Sensors/Detectors/Hall motion")]
        [InlineData("SetRCUSender/PopUpRCUSender.aspx", "Actors/RCUSender/TV sender")]
        public async Task ThePopUpOpensOnItsDevice(string page, string node)
        {
            _site.WriteProperty(node, "Description", "Device");

            HttpResponseMessage response = await _site.NewClient().GetAsync(Assistants + page + "?path=" + Path("\\" + node.Replace('/', '\\')));

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("ButtonCfg", await response.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task TheConfigurationButtonGoesBackWhereThisUserCameFrom()
        {
            _site.WriteProperty("Sensors/RCU/Den remote", "Description", "Den remote");
            string url = Assistants + "SetRCU/PopUpRCU.aspx?path=" + Path("\\Sensors\\RCU\\Den remote");
            HttpClient client = _site.NewClient();
            client.DefaultRequestHeaders.Referrer = new Uri(client.BaseAddress, "Panels/Computer/Main/Main.aspx");
            Scenes.WebForm form = await Scenes.WebForm.OpenAsync(client, url);
            HttpClient other = _site.NewClient();
            other.DefaultRequestHeaders.Referrer = new Uri(other.BaseAddress, "mobile/Dashboard.aspx");
            (await other.GetAsync(url)).EnsureSuccessStatusCode();

            await form.ClickAsync(form.Field("ButtonCfg$ImageButton"));
            string answer = form.Html;

            Assert.Contains("top.setUrlOfCurrentIframe(", answer);
            Assert.Contains("BackAds=http%3a%2f%2f", answer);
            Assert.Contains("%2fMain%2fMain.aspx", answer);
            Assert.DoesNotContain("%2fDashboard.aspx", answer);
        }

        private static string Path(string path)
        {
            return WebUtility.UrlEncode(path);
        }

        private async Task<string> Get(string url)
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(url);
            string page = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, page);
            return page;
        }

        /// <summary>
        /// Opens the page and posts it back as a click on the button named (an image button is
        /// posted with its click position), with the given form values.
        /// </summary>
        private async Task<string> Click(string url, string button, Dictionary<string, string> values = null)
        {
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(url)).Content.ReadAsStringAsync();
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
            };
            string name = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(button) + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), page);
            if (name.EndsWith("ImageButton"))
            {
                form[name + ".x"] = "5";
                form[name + ".y"] = "5";
            }
            else
            {
                form[name] = "x";
            }
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                form[Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(value.Key) + ")\"").Groups[1].Value] = value.Value;
            }
            HttpResponseMessage response = await client.PostAsync(url, new FormUrlEncodedContent(form));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, answer);
            return answer;
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
