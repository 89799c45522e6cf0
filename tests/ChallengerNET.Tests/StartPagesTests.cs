using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests
{
    /// <summary>
    /// The start pages of the site, requested over HTTP from the served site.
    /// </summary>
    [Collection("Site")]
    public class StartPagesTests
    {
        private readonly SiteFixture _site;

        public StartPagesTests(SiteFixture site)
        {
            _site = site;
        }

        private static async Task<string> GetMainAsync(HttpClient client)
        {
            // The first request of a session reloads the page once (FirstLoad).
            HttpResponseMessage first = await client.GetAsync("Panels/Computer/Main/Main.aspx");
            Assert.Equal(HttpStatusCode.Redirect, first.StatusCode);
            HttpResponseMessage second = await client.GetAsync("Panels/Computer/Main/Main.aspx");
            Assert.Equal(HttpStatusCode.OK, second.StatusCode);
            return await second.Content.ReadAsStringAsync();
        }

        [Fact]
        public async Task DefaultGoesToTheDesktopStartWithoutAFixedPanel()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Default.aspx?x=1");
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/PC/Default.aspx?x=1", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task DefaultShowsTheTerminalsFixedPanel()
        {
            _site.WriteProperty("Panels/PC_Web/Kitchen", "Description", "Kitchen");
            _site.WriteProperty("Sensors/MMIs/Wall/ViewParameter", "FixedPanel", "Kitchen");
            try
            {
                HttpResponseMessage response = await _site.NewClient().GetAsync("Default.aspx?MMIName=Wall");
                Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
                Assert.EndsWith("/Visi2/Panels/Computer/Panel/ShowPanel.aspx?Panel=Kitchen&HideButtons=true&Standalone=true", response.Headers.Location.ToString());
            }
            finally
            {
                _site.DeleteProperty("Sensors/MMIs/Wall/ViewParameter", "FixedPanel");
            }
        }

        [Fact]
        public async Task PcDefaultGoesToTheMainPageWithItsQuery()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("PC/Default.aspx?Tab=Topo");
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Panels/Computer/Main/Main.aspx?Tab=Topo", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task MainShowsItsTabsAndMenus()
        {
            string page = await GetMainAsync(_site.NewClient());
            foreach (string tab in new[] { "Star", "Topo", "Assist", "Energy", "Panel", "Media", "Video", "Info", "Service" })
            {
                Assert.Contains("MainMenuElement_" + tab, page);
            }
            Assert.Contains("initPeriodicMethods(", page);
            Assert.Contains("Panels/Computer/Assistants/Status/Status.aspx", page);
        }

        [Fact]
        public async Task MainLeavesOutTheAssistantsOfTheLicensedVersion()
        {
            // The site runs unlicensed here: group and time switch assistants are not offered.
            string page = await GetMainAsync(_site.NewClient());
            Assert.DoesNotContain("Groups/Groups.aspx", page);
            Assert.DoesNotContain("TimeSwitch/TimeSwitch.aspx", page);
        }

        [Fact]
        public async Task MainHidesATabTheTerminalsLevelDoesNotReach()
        {
            _site.WriteProperty("System/Security/UserRights", "TopLevel_Energy", "5");
            try
            {
                Assert.DoesNotContain("MainMenuElement_Energy", await GetMainAsync(_site.NewClient()));
                _site.WriteProperty("Sensors/MMIs/_default/Security", "ActUserLevel", "5");
                Assert.Contains("MainMenuElement_Energy", await GetMainAsync(_site.NewClient()));
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserRights", "TopLevel_Energy");
                _site.DeleteProperty("Sensors/MMIs/_default/Security", "ActUserLevel");
            }
        }

        [Fact]
        public async Task GeneralErrorReloadsItselfThenShowsItsPage()
        {
            HttpClient client = _site.NewClient();
            // An error another test's request left for the application is shown (and cleared) once.
            await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");
            string first = await client.GetStringAsync("Errors/GeneralError.aspx");
            Assert.Contains("GeneralError.aspx?redirected=true", first);
            string second = await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");
            Assert.Contains("ButtonHome", second);
            Assert.DoesNotContain("ButtonDetails", second);
        }

        [Fact]
        public async Task PopUpLanguageOffersTheLanguages()
        {
            string page = await _site.NewClient().GetStringAsync("Panels/Computer/Main/PopUpLanguage.aspx");
            Assert.Contains("resizeMainPopUp(", page);
            Assert.Contains("ImageButton", page);
        }

        [Fact]
        public async Task CookiesListsTheBrowsersCookies()
        {
            var request = new HttpRequestMessage(HttpMethod.Get, "Panels/Computer/Main/Cookies.aspx");
            request.Headers.Add("Cookie", "Visi2MainTab=Topo");
            HttpResponseMessage response = await _site.NewClient().SendAsync(request);
            string page = await response.Content.ReadAsStringAsync();
            Assert.Contains("Visi2MainTab: Value:", page);
            Assert.Contains("Topo", page);
        }

        [Fact]
        public async Task SplashScreenAndPopUpUnlicensedAreServed()
        {
            HttpClient client = _site.NewClient();
            Assert.Equal(HttpStatusCode.OK, (await client.GetAsync("Panels/Computer/Main/SplashScreen.aspx")).StatusCode);
            string unlicensed = await client.GetStringAsync("Panels/Computer/Main/PopUpUnlicensed.aspx");
            Assert.Contains("ButtonBuyLicense", unlicensed);
        }
    }
}
