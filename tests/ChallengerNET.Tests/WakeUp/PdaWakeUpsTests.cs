using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.WakeUp
{
    /// <summary>
    /// The PDA wake-up lists ~/Panels/PDA/Assistant/WakeUps.aspx (143), reached from the PDA assistants page.
    /// </summary>
    [Collection("Site")]
    public class PdaWakeUpsTests
    {
        private readonly SiteFixture _site;

        public PdaWakeUpsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheAssistantsWakeUpButtonShowsTheWakeUpLists()
        {
            _site.WriteProperty("REPEATINGALARMS/LISTS/weekdays", "LABEL", "Weekdays");
            HttpClient client = _site.NewClient();
            string assistants = await client.GetStringAsync("Panels/PDA/Assistant/Assistants.aspx");
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Mobile.MobileAndPdaTests.Hidden(assistants, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Mobile.MobileAndPdaTests.Hidden(assistants, "__EVENTVALIDATION"),
                ["ButtonWakeUp"] = "x",
            };
            HttpResponseMessage sent = await client.PostAsync("Panels/PDA/Assistant/Assistants.aspx", new FormUrlEncodedContent(form));
            HttpResponseMessage response = await client.GetAsync(sent.Headers.Location);
            string page = await response.Content.ReadAsStringAsync();
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("OnOpenConfig(&#39;panelconfig.aspx?HBlist=weekdays&#39;)", page);
        }
    }
}
