using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>
    /// The blind pop-up (~/Panels/Computer/Assistants/SetStoren/PopUpShutter.aspx, 186) in the served
    /// site, opened as the map opens it (?path=\Actors\Shutter\...).
    /// </summary>
    [Collection("Site")]
    public class ShutterPopUpTests
    {
        private const string Page = "Panels/Computer/Assistants/SetStoren/PopUpShutter.aspx?path=";
        private readonly SiteFixture _site;

        public ShutterPopUpTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ThePopUpShowsTheBlindsControls()
        {
            _site.WriteProperty("Actors/Shutter/Kitchen blind", "Description", "Blind");

            string page = await Get("\\Actors\\Shutter\\Kitchen blind");

            Assert.Contains("data-entryname=\"Kitchen blind\"", page);
            Assert.Contains("id=\"ctl00_ContentPlaceHolder_shutterMobile_DivShutterButtons\"", page);
        }

        [Fact]
        public async Task AForcedBlindCannotBeOperated()
        {
            _site.WriteProperty("Actors/Shutter/Garage blind", "ForceUp", "[Wind]");

            string page = await Get("\\Actors\\Shutter\\Garage blind");

            Assert.DoesNotContain("shutterMobile_DivShutterButtons", page);
            Assert.Contains("id=\"ctl00_ContentPlaceHolder_shutterMobile_DivShutter\"", page);
        }

        [Fact]
        public async Task ABlindWithoutSlatsShowsItsButtons()
        {
            // An awning's type disables the slats: their box is cleared and no manual input is left.
            _site.WriteProperty("Actors/Shutter/Patio awning", "LamPosDisabled", "True");

            string page = await Get("\\Actors\\Shutter\\Patio awning");

            Assert.Contains("id=\"ctl00_ContentPlaceHolder_shutterMobile_DivShutterButtons\"", page);
            Assert.DoesNotContain("DivShutterLamPosManual", page);
        }

        private async Task<string> Get(string path)
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Page + WebUtility.UrlEncode(path));
            string page = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, page);
            return page;
        }
    }
}
