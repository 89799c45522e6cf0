using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The group pop-up ~/Panels/Computer/Map/PopUpGroup.aspx in the served site: two map elements dropped on
    /// each other are put in one group at the cells the user gave them; without the second element the
    /// pop-up is refused.
    /// </summary>
    [Collection("Site")]
    public class PopUpGroupTests
    {
        private const string Page = "Panels/Computer/Map/PopUpGroup.aspx?elem1=%5cActors%5cRelais%5cGarden+pump";

        private readonly SiteFixture _site;

        public PopUpGroupTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TwoElementsAreGrouped()
        {
            HttpClient client = _site.NewClient();
            string page = Page + "&elem2=%5cActors%5cRelais%5cKNX+Light";
            string form = await client.GetStringAsync(page);
            Assert.Contains("title=\"KNX light\"", form);

            string pump = Path.Combine(_site.DataRoot, "Actors", "Relais", "Garden pump");
            string light = Path.Combine(_site.DataRoot, "Actors", "Relais", "KNX Light");
            var fields = new Dictionary<string, string>
            {
                ["ctl00$ContentPlaceHolder$TextBoxGroupName"] = "Garden beds",
                ["ctl00$ContentPlaceHolder$HiddenFieldData"] = pump + "|li0_0;" + light + "|li1_2;",
                ["ctl00$ContentPlaceHolder$HiddenFieldTrash"] = "",
                ["ctl00$ContentPlaceHolder$ButtonOk$ImageButton.x"] = "5",
                ["ctl00$ContentPlaceHolder$ButtonOk$ImageButton.y"] = "5",
                ["__VIEWSTATE"] = Regex.Match(form, "id=\"__VIEWSTATE\" value=\"([^\"]*)\"").Groups[1].Value,
                ["__EVENTVALIDATION"] = Regex.Match(form, "id=\"__EVENTVALIDATION\" value=\"([^\"]*)\"").Groups[1].Value,
            };
            HttpResponseMessage response = await client.PostAsync(page, new FormUrlEncodedContent(fields));
            response.EnsureSuccessStatusCode();

            Assert.Equal("Garden beds", File.ReadAllText(Path.Combine(light, "PosG.txt")).Trim('\uFEFF'));
            Assert.Equal("1", File.ReadAllText(Path.Combine(light, "PosGy.txt")).Trim('\uFEFF'));
            Assert.Equal("2", File.ReadAllText(Path.Combine(light, "PosGx.txt")).Trim('\uFEFF'));
            Assert.Equal("Garden beds", File.ReadAllText(Path.Combine(pump, "PosG.txt")).Trim('\uFEFF'));
        }

        [Fact]
        public async Task WithoutTheSecondElementThePopUpIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Page);

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.OriginalString);
        }
    }
}
