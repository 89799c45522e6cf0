using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// Pages of assistants the free version lacks, requested over HTTP from the served site, which
    /// runs unlicensed: they refuse, and the browser goes to the error page.
    /// </summary>
    [Collection("Site")]
    public class LicenceClosedPagesTests
    {
        private readonly SiteFixture _site;

        public LicenceClosedPagesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task MobileSunSwitchListRefuses()
        {
            HttpClient client = _site.NewClient();
            // An error kept for the whole site (one with no session, such as the start's probe of
            // web.config) is shown before the session's: it is read off first.
            await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");
            HttpResponseMessage response = await client.GetAsync("mobile/Assistants/SunSwitch/SunSwitch.aspx");
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            // The error page names the refusal, not another fault.
            string error = await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");
            Assert.Contains("System.UnauthorizedAccessException", error);
        }
    }
}
