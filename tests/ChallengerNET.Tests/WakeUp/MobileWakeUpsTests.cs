using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.WakeUp
{
    /// <summary>
    /// The mobile wake-up list ~/mobile/Assistants/WakeUps.aspx over HTTP in the served site, with a
    /// call in the data root (Controls/WakeUpCalls).
    /// </summary>
    [Collection("Site")]
    public class MobileWakeUpsTests
    {
        private readonly SiteFixture _site;

        public MobileWakeUpsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ListIsRefusedWithoutTheAssistant()
        {
            _site.WriteProperty("Controls/WakeUpCalls/Morning", "Description", "Morning");
            HttpClient client = _site.NewClient();
            // An error kept for the whole site is shown before the session's: it is read off first.
            await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");

            // Unlicensed, the free version lacks the alarm-clock assistant: the page stops.
            HttpResponseMessage response = await client.GetAsync("mobile/Assistants/WakeUps.aspx");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            string error = await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");
            Assert.Contains("System.UnauthorizedAccessException", error);
            Assert.Contains("CallFunction_Alarmclock", error);
        }
    }
}
