using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Panels
{
    /// <summary>
    /// The mobile panel view (~/mobile/ShowPanel.aspx): a menu of the panels shown on mobile, the chosen
    /// one in a frame of the panel page.
    /// </summary>
    [Collection("Site")]
    public class MobileShowPanelTests
    {
        private readonly SiteFixture _site;

        public MobileShowPanelTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ThePanelChosenOnMobileOpensInTheFrame()
        {
            _site.WriteProperty("Panels/PC_Web/Kitchen", "DisplayOnPDA", "True");

            HttpResponseMessage page = await _site.NewClient().GetAsync("mobile/ShowPanel.aspx?Panel=Kitchen");

            Assert.Equal(HttpStatusCode.OK, page.StatusCode);
            string html = await page.Content.ReadAsStringAsync();
            Assert.Contains("data-menuid=\"Kitchen\"", html);
            Assert.Contains("src=\"/Visi2/Panels/Computer/Panel/ShowPanel.aspx?Panel=Kitchen&amp;HideButtons=true", html);
        }

        [Fact]
        public async Task APanelNotShownOnMobileIsRefused()
        {
            _site.WriteProperty("Panels/PC_Web/Kitchen", "DisplayOnPDA", "True");
            _site.WriteProperty("Panels/PC_Web/Cellar", "DisplayOnPDA", "False");

            HttpResponseMessage page = await _site.NewClient().GetAsync("mobile/ShowPanel.aspx?Panel=Cellar");

            Assert.Equal(HttpStatusCode.Redirect, page.StatusCode);
            Assert.Contains("Errors/GeneralError.aspx", page.Headers.Location.ToString());
        }
    }
}
