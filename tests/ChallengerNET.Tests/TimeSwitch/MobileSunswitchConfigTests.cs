using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// The mobile sun-switch configuration ~/mobile/Assistants/SunSwitch/SunswitchConfig.aspx?id=&lt;entry&gt;,
    /// requested over HTTP from the served site, which runs unlicensed: the sun-switch assistant is
    /// one the free version lacks, so the page refuses and the browser goes to the error page.
    /// </summary>
    [Collection("Site")]
    public class MobileSunswitchConfigTests
    {
        private readonly SiteFixture _site;

        public MobileSunswitchConfigTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task RefusesUnlicensed()
        {
            _site.WriteProperty("Controls/TimeSwitchSun/MobileDusk", "Description", "Dusk");
            HttpClient client = _site.NewClient();
            // An error kept for the whole site is shown before the session's: it is read off first.
            await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");

            HttpResponseMessage response = await client.GetAsync("mobile/Assistants/SunSwitch/SunswitchConfig.aspx?id=MobileDusk");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            Assert.Contains("System.UnauthorizedAccessException", await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true"));
        }
    }
}
