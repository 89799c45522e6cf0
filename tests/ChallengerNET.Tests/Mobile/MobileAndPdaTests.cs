using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Mobile
{
    /// <summary>
    /// The mobile and PDA start pages, requested over HTTP from the served site.
    /// </summary>
    [Collection("Site")]
    public class MobileAndPdaTests
    {
        private readonly SiteFixture _site;

        public MobileAndPdaTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task MobileStartGoesToTheMapWithTheNamedMap()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("mobile/Default.aspx?Map=Ground");
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/mobile/ShowMap.aspx?Map=Ground", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task MobileStartGoesBackToTheLastTab()
        {
            var request = new HttpRequestMessage(HttpMethod.Get, "mobile/Default.aspx?Map=Ground");
            request.Headers.Add("Cookie", "Visi2MobileMainTab=Assist");
            HttpClient client = _site.NewClient();
            HttpResponseMessage response = await client.SendAsync(request);
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            // The cookie's tab wins and the map is not passed on.
            Assert.EndsWith("/Visi2/mobile/Assistants.aspx", response.Headers.Location.ToString());
            // The assistants' tab answers itself: its menu, the house state framed.
            HttpResponseMessage tab = await client.GetAsync(response.Headers.Location);
            string page = await tab.Content.ReadAsStringAsync();
            Assert.Equal(HttpStatusCode.OK, tab.StatusCode);
            Assert.Contains("data-menuid=\"Status\"", page);
            Assert.Contains("src=\"/Visi2/Panels/Computer/Assistants/Status/Status.aspx?HideButtons=true&amp;ShowTitle=false\"", page);
        }

        [Fact]
        public async Task PdaAssistantsGoesToTheWakeUps()
        {
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync("Panels/PDA/Assistant/Assistants.aspx")).Content.ReadAsStringAsync();
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
                ["ButtonWakeUp"] = "x",
            };
            HttpResponseMessage response = await client.PostAsync("Panels/PDA/Assistant/Assistants.aspx", new FormUrlEncodedContent(form));
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Panels/PDA/Assistant/WakeUps.aspx", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task PdaPanelConfigOpensTheDisplayText()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/PDA/Assistant/PanelConfig.aspx");
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("onclick=\"Text_Anzeigen(&#39;Anzeige&#39;,&#39;DivAnzeige&#39;,&#39;Anzeige&#39;)\"", await response.Content.ReadAsStringAsync());
        }

        internal static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
