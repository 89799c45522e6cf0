using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Dashboard
{
    /// <summary>
    /// Page methods the site's own scripts call, sent as the scripts send them.
    /// </summary>
    [Collection("Site")]
    public class ClientCallsTests
    {
        private readonly SiteFixture _site;

        public ClientCallsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheAddWidgetPopUpsFormComesWholeWithItsScreenSizeSliderAndItsOkButton()
        {
            // LoadPopupCreatePage: a device's button in the add-widget pop-up asks for its form.
            var request = new StringContent("{\"data\":\"{\\\"type\\\":\\\"relais\\\",\\\"entryName\\\":\\\"SampleRelais\\\"}\"}", Encoding.UTF8, "application/json");

            HttpResponseMessage response = await _site.NewClient().PostAsync("Panels/Computer/Dashboard/Dashboard.aspx/LoadCreatePage", request);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            string answer = await response.Content.ReadAsStringAsync();
            Assert.Contains("hiddenValue", answer);
            Assert.Contains("createWidgetElement", answer);
        }
    }
}
