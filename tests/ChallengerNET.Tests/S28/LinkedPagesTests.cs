using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.S28
{
    /// <summary>
    /// Pages the built pages send the user to answer themselves: the mobile dashboard, the
    /// relay's configuration (the relay pop-up's configuration button) and the video pop-up's configuration button.
    /// </summary>
    [Collection("Site")]
    public class LinkedPagesTests
    {
        private const string Assistants = "Panels/Computer/Assistants/";

        private readonly SiteFixture _site;

        public LinkedPagesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheMobileDashboardFramesTheDashboard()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("mobile/Dashboard.aspx");
            string page = await response.Content.ReadAsStringAsync();

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("src=\"/Visi2/Panels/Computer/Dashboard/Dashboard.aspx\"", page);
        }

        [Fact]
        public async Task TheRelaysConfigurationSavesItsName()
        {
            string url = await ConfigLink(Assistants + "SetRelais/PopUpRelais.aspx?path=" + WebUtility.UrlEncode("\\Actors\\Relais\\SampleRelais"));
            Assert.StartsWith("/Visi2/Panels/Computer/Assistants/SetRelais/ConfigRelais.aspx?entryname=SampleRelais", url);

            await W4c.ConfigPage.SaveName(_site, url, "Hall light");

            Assert.Equal("Hall light", W4c.ConfigPage.Read(_site, "Actors/Relais/SampleRelais", "Description"));
        }

        [Fact]
        public async Task TheVideoPopUpsConfigurationOpensTheConsumer()
        {
            _site.WriteProperty("Actors/MediaConsumer/S28Beamer", "Description", "S28 beamer");
            _site.WriteProperty("Actors/MediaConsumer/S28Beamer/Sources/Door", "Description", "Door camera");
            string url = await ConfigLink(Assistants + "SetVideo/PopUpVideo.aspx?path=" + WebUtility.UrlEncode("\\Actors\\MediaConsumer\\S28Beamer"));

            HttpResponseMessage response = await _site.NewClient().GetAsync(url);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("S28 beamer", await response.Content.ReadAsStringAsync());
        }

        /// <summary>
        /// Clicks the pop-up's configuration button and gives the address it sends the shell's frame to.
        /// </summary>
        private async Task<string> ConfigLink(string popUp)
        {
            W6.WebForm form = await W6.WebForm.OpenAsync(_site.NewClient(), popUp);
            await form.ClickAsync(form.Field("ButtonCfg$ImageButton"));
            Match link = Regex.Match(form.Html, "top\\.setUrlOfCurrentIframe\\('([^']*)'\\)");
            Assert.True(link.Success, form.Html);
            return link.Groups[1].Value;
        }
    }
}
