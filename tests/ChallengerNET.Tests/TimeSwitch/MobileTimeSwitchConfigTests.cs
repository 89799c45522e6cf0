using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// The mobile time-switch configuration ~/mobile/Assistants/Timeswitch/TimeswitchConfig.aspx?id=&lt;switch&gt;
    /// (the list opens it so), requested over HTTP from the served site, which runs unlicensed: the
    /// time-switch assistant is one the free version lacks, so the page refuses.
    /// </summary>
    [Collection("Site")]
    public class MobileTimeSwitchConfigTests
    {
        private readonly SiteFixture _site;

        public MobileTimeSwitchConfigTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task RefusesUnlicensed()
        {
            _site.WriteProperty("Controls/TimeSwitch/MobileGarden", "Times", "07:00;19:30");
            HttpClient client = _site.NewClient();
            // An error kept for the whole site is shown before the session's: it is read off first.
            await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");

            HttpResponseMessage response = await client.GetAsync("mobile/Assistants/Timeswitch/TimeswitchConfig.aspx?id=MobileGarden");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            Assert.Contains("System.UnauthorizedAccessException", await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true"));
        }
    }
}
