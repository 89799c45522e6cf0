using System.Collections.Generic;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The plan-and-buy pop-ups of the map (~/Panels/Computer/Map/PopUpPlan.aspx, PopUpBuy.aspx,
    /// PopUpPlanBuyIntegrate.aspx) in the served site: they open; picking a product in PopUpBuy reloads the
    /// map tab to place it.
    /// </summary>
    [Collection("Site")]
    public class PlanBuyTests
    {
        private readonly SiteFixture _site;

        public PlanBuyTests(SiteFixture site)
        {
            _site = site;
        }

        [Theory]
        [InlineData("PopUpPlan.aspx")]
        [InlineData("PopUpPlanBuyIntegrate.aspx")]
        public async Task ThePopUpOpens(string page)
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Map/" + page);

            response.EnsureSuccessStatusCode();
        }

        [Fact]
        public async Task PickingAProductReloadsTheMapTab()
        {
            HttpClient client = _site.NewClient();
            string form = await client.GetStringAsync("Panels/Computer/Map/PopUpBuy.aspx");
            var fields = new Dictionary<string, string>
            {
                ["ctl00$ContentPlaceHolder$HiddenSelectedProduct"] = "MyStrom",
                ["ctl00$ContentPlaceHolder$hiddenPostBackButton"] = "",
                ["__VIEWSTATE"] = Regex.Match(form, "id=\"__VIEWSTATE\" value=\"([^\"]*)\"").Groups[1].Value,
                ["__EVENTVALIDATION"] = Regex.Match(form, "id=\"__EVENTVALIDATION\" value=\"([^\"]*)\"").Groups[1].Value,
            };
            HttpResponseMessage response = await client.PostAsync("Panels/Computer/Map/PopUpBuy.aspx", new FormUrlEncodedContent(fields));
            response.EnsureSuccessStatusCode();

            Assert.Contains("top.setTab('Topo', false);", await response.Content.ReadAsStringAsync());
        }
    }
}
