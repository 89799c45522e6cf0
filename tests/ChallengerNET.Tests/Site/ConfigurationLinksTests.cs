using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Site
{
    /// <summary>
    /// Pages the built pages open answer themselves: a pop-up a configuration page's button opens (showPopUp in the
    /// answer to the click), a device's configuration its pop-up's button sends the shell's frame to, and the pop-up a
    /// map symbol names, the configuration of a device the references pop-up lists, and the address a configuration
    /// page's back button returns to.
    /// </summary>
    [Collection("Site")]
    public class ConfigurationLinksTests
    {
        private readonly SiteFixture _site;

        public ConfigurationLinksTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheShuttersTypeButtonOpensThePopUpThatChangesTheType()
        {
            _site.WriteProperty("Actors/Shutter/Study blind", "ShutterType", "Shutter");
            HttpClient client = _site.NewClient();
            Scenes.WebForm config = await Scenes.WebForm.OpenAsync(client, "Panels/Computer/Assistants/SetStoren/ConfigShutter.aspx?entryname=Study+blind");
            await config.ClickAsync(config.Field("ButtonChangeShutterType$ImageButton"));
            Match link = Regex.Match(config.Html, "showPopUp\\('([^']*)'");
            Assert.True(link.Success, config.Html);

            Scenes.WebForm popUp = await Scenes.WebForm.OpenAsync(client, link.Groups[1].Value);
            string list = popUp.Field("ListBoxShutterType");
            await popUp.ClickAsync(popUp.Field("ButtonChange$ImageButton"), new Dictionary<string, string> { [list] = "RollerBlind" });

            Assert.Equal(HttpStatusCode.OK, popUp.Response.StatusCode);
            Assert.Contains("parent.hidePopUp();", popUp.Html);
            Assert.Equal("RollerBlind", Devices.ConfigPage.Read(_site, "Actors/Shutter/Study blind", "ShutterType"));
        }

        [Fact]
        public async Task TheRelaysConfigurationShowsItsAddress()
        {
            _site.WriteProperty("Actors/Relais/Well pump", "Address", "4/1/7");
            HttpClient client = _site.NewClient();
            string url = await ConfigLink(client, "Panels/Computer/Assistants/SetRelais/PopUpRelais.aspx?path=" + WebUtility.UrlEncode("\\Actors\\Relais\\Well pump"));

            Scenes.WebForm config = await Scenes.WebForm.OpenAsync(client, url);

            Assert.Matches("value=\"4/1/7\"[^>]*TextBoxAddress", config.Html);
        }

        [Fact]
        public async Task TheMapsContactOpensTheAlarmSensorsConfiguration()
        {
            HttpClient client = _site.NewClient();
            // The shell's first answer sends the browser back to it with its cookies set; its map menu holds Lost + Found.
            HttpResponseMessage shell = await client.GetAsync("Panels/Computer/Main/Main.aspx");
            if (shell.StatusCode == HttpStatusCode.Redirect)
            {
                shell = await client.GetAsync(shell.Headers.Location);
            }
            Match link = Regex.Match(await shell.Content.ReadAsStringAsync(), "/Visi2/(Panels/Computer/Map/ShowMap\\.aspx\\?map=Lost_And_Found[^\"']*)");
            Assert.True(link.Success);
            Scenes.WebForm map = await Scenes.WebForm.OpenAsync(client, WebUtility.HtmlDecode(link.Groups[1].Value));
            Match popUp = Regex.Match(map.Html, "data-type=\"Sensor6UniversalContact\"[^>]*data-popuppage=\"([^\"]*Front\\+window[^\"]*)\"");
            Assert.True(popUp.Success, map.Html);

            string url = await ConfigLink(client, WebUtility.HtmlDecode(popUp.Groups[1].Value));
            Scenes.WebForm config = await Scenes.WebForm.OpenAsync(client, url);

            Assert.Contains("Front window", config.Html);
        }

        [Fact]
        public async Task TheReferencesPopUpOpensTheReferringSwitchsConfiguration()
        {
            // The sample's switch turns the sample relay on (Sensors/Switch/SampleSwitch/Prg_Short.txt).
            HttpClient client = _site.NewClient();
            Scenes.WebForm config = await Scenes.WebForm.OpenAsync(client, "Panels/Computer/Assistants/SetRelais/ConfigRelais.aspx?entryname=SampleRelais");
            await config.ClickAsync(config.Field("ButtonShowReferences$ImageButton"));
            Match link = Regex.Match(config.Html, "window\\.location\\.href=&#39;([^&]*SampleSwitch.*?)&#39;");
            Assert.True(link.Success, config.Html);

            HttpResponseMessage response = await client.GetAsync(WebUtility.HtmlDecode(link.Groups[1].Value));

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("Sample switch: a short press", await response.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task TheMeteoTriggersBackAddressIsTheSensorsConfiguration()
        {
            _site.WriteProperty("Sensors/Meteo/Roof frost/Triggers/Frost", "Rule", "VALUE < 0");
            HttpClient client = _site.NewClient();
            Scenes.WebForm meteo = await Scenes.WebForm.OpenAsync(client, "Panels/Computer/Assistants/SetMeteo/ConfigMeteo.aspx?entryname=Roof+frost");
            await meteo.ClickAsync(meteo.Field("newEditButtonClick"));
            Match link = Regex.Match(meteo.Html, "top\\.setUrlOfCurrentIframe\\('([^']*)'\\)");
            Assert.True(link.Success, meteo.Html);
            // The shell's frame takes the address from the shell (Panels/Computer/Main/Main.aspx).
            var trigger = new Uri(new Uri(client.BaseAddress, "Panels/Computer/Main/Main.aspx"), link.Groups[1].Value);

            Scenes.WebForm config = await Scenes.WebForm.OpenAsync(client, trigger.PathAndQuery);
            // The address its back and save buttons return to.
            string backAds = WebUtility.HtmlDecode(Regex.Match(config.Html, "name=\"ctl00\\$ConfigTabs\\$BackAds\" value=\"([^\"]*)\"").Groups[1].Value);
            HttpResponseMessage back = await client.GetAsync(new Uri(trigger, backAds).PathAndQuery);
            // The configuration asked to go to its triggers opens itself on their tab.
            Assert.Equal(HttpStatusCode.Redirect, back.StatusCode);
            back = await client.GetAsync(back.Headers.Location);

            Assert.Equal(HttpStatusCode.OK, back.StatusCode);
            Assert.Contains("meteoTrigger", await back.Content.ReadAsStringAsync());
        }

        /// <summary>
        /// Clicks the pop-up's configuration button and gives the address it sends the shell's frame to.
        /// </summary>
        private static async Task<string> ConfigLink(HttpClient client, string popUp)
        {
            Scenes.WebForm form = await Scenes.WebForm.OpenAsync(client, popUp);
            await form.ClickAsync(form.Field("ButtonCfg$ImageButton"));
            Match link = Regex.Match(form.Html, "top\\.setUrlOfCurrentIframe\\('([^']*)'\\)");
            Assert.True(link.Success, form.Html);
            return link.Groups[1].Value;
        }
    }
}
