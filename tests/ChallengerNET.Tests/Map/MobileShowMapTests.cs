using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The mobile map ~/mobile/ShowMap.aspx in the served site: it opens on the sample map with a button per
    /// device placed on it; a relay's button switches the relay through ScriptRunner (the map's page method
    /// its click calls), a dimmer's button opens the mobile map pop-up with the dimmer widget; a map that
    /// does not exist is not shown: the user is sent to a map there is.
    /// </summary>
    [Collection("Site")]
    public class MobileShowMapTests
    {
        private const string Page = "mobile/ShowMap.aspx?map=SampleMap";

        private readonly SiteFixture _site;

        public MobileShowMapTests(SiteFixture site)
        {
            _site = site;
            _site.WriteProperty("Actors/Relais/Mobile lamp", "ActValue", "0");
            _site.WriteProperty("Actors/Relais/Mobile lamp", "PosP", "SampleMap");
            _site.WriteProperty("Actors/Dimmer/Mobile dimmer", "ActValue", "0");
            _site.WriteProperty("Actors/Dimmer/Mobile dimmer", "PosP", "SampleMap");
        }

        [Fact]
        public async Task ARelaysButtonOnTheMapSwitchesIt()
        {
            string map = await _site.NewClient().GetStringAsync(Page);
            Match button = Regex.Match(map, "<div id=\"([^\"]*)\" class=\"ib_mobileButton\" hbpath=\"([^\"]*)\"[^>]*data-entryname=\"Mobile lamp\"");
            Assert.True(button.Success, map);

            HttpResponseMessage response = await _site.NewClient().PostAsync("Panels/Computer/Map/AjaxUpdate.aspx/SingleClickElement",
                new StringContent("{\"info\":\"" + button.Groups[1].Value + "|click|" + button.Groups[2].Value + "\"}", Encoding.UTF8, "application/json"));
            response.EnsureSuccessStatusCode();

            Assert.Equal("1", File.ReadAllText(Path.Combine(_site.DataRoot, "Actors", "Relais", "Mobile lamp", "ProcValue.txt")).Trim('\uFEFF'));
        }

        [Fact]
        public async Task ADimmersButtonOpensThePopUpWithTheDimmerWidget()
        {
            HttpClient client = _site.NewClient();
            string map = await client.GetStringAsync(Page);
            string button = Regex.Match(map, "data-entryname=\"Mobile dimmer\".*?name=\"([^\"]*ButtonShowPopup)\"", RegexOptions.Singleline).Groups[1].Value;
            var fields = new Dictionary<string, string> { [button] = "" };
            foreach (Match hidden in Regex.Matches(map, "<input type=\"hidden\" name=\"([^\"]*)\" id=\"[^\"]*\" value=\"([^\"]*)\""))
            {
                fields[hidden.Groups[1].Value] = WebUtility.HtmlDecode(hidden.Groups[2].Value);
            }

            HttpResponseMessage response = await client.PostAsync(Page, new FormUrlEncodedContent(fields));
            response.EnsureSuccessStatusCode();

            Assert.Contains("_WidgetDimmer_DimmerPanel", await response.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task ARoomNamedOnTwoPlansIsShownOnThePlanAsked()
        {
            _site.WriteProperty("Maps/Attic", "Description", "Attic");
            _site.WriteProperty("Maps/Vault", "Description", "Vault");
            _site.WriteProperty("Actors/Relais/Attic guest lamp", "PosP", "Attic");
            _site.WriteProperty("Actors/Relais/Attic guest lamp", "PosRoom", "Guest room");
            _site.WriteProperty("Actors/Relais/Attic guest lamp", "PosI", "1");
            _site.WriteProperty("Actors/Relais/Vault guest lamp", "PosP", "Vault");
            _site.WriteProperty("Actors/Relais/Vault guest lamp", "PosRoom", "Guest room");
            _site.WriteProperty("Actors/Relais/Vault guest lamp", "PosI", "2");

            string map = await _site.NewClient().GetStringAsync("mobile/ShowMap.aspx?Room=Guest+room&Map=Vault");

            Assert.Contains("data-entryname=\"Vault guest lamp\"", map);
            Assert.DoesNotContain("data-entryname=\"Attic guest lamp\"", map);
        }

        [Fact]
        public async Task AMapThatDoesNotExistIsNotShown()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("mobile/ShowMap.aspx?map=Nowhere");

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.Contains("ShowMap.aspx?map=", response.Headers.Location.OriginalString);
        }
    }
}
