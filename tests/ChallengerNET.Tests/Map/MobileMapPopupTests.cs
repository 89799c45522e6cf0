using System;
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
    /// The mobile map ~/mobile/ShowMap.aspx opens the mobile map pop-up (049) for the button of a device placed
    /// on the map; the pop-up holds the control of the device's kind (103): the colour-temperature widget for
    /// CCT and tunable-white dimmers, the audio player for a media zone, the item's card for an item.
    /// The nodes each test places on the sample map are removed afterwards.
    /// </summary>
    [Collection("Site")]
    public class MobileMapPopupTests : IDisposable
    {
        private const string Page = "mobile/ShowMap.aspx?map=SampleMap";

        private readonly SiteFixture _site;
        private readonly List<string> _nodes = new List<string>();

        public MobileMapPopupTests(SiteFixture site)
        {
            _site = site;
        }

        public void Dispose()
        {
            foreach (string node in _nodes)
            {
                Directory.Delete(Path.Combine(_site.DataRoot, node), true);
            }
        }

        private void Place(string node)
        {
            _nodes.Add(node);
            _site.WriteProperty(node, "PosP", "SampleMap");
        }

        /// <summary>
        /// Clicks the button of the named element on the mobile map and gives the page with the pop-up.
        /// </summary>
        private async Task<string> OpenPopUpAsync(string entryName)
        {
            HttpClient client = _site.NewClient();
            string map = await client.GetStringAsync(Page);
            string button = Regex.Match(map, "data-entryname=\"" + entryName + "\".*?name=\"([^\"]*ButtonShowPopup)\"", RegexOptions.Singleline).Groups[1].Value;
            Assert.True(button.Length > 0, map);
            var fields = new Dictionary<string, string> { [button] = "" };
            foreach (Match hidden in Regex.Matches(map, "<input type=\"hidden\" name=\"([^\"]*)\" id=\"[^\"]*\" value=\"([^\"]*)\""))
            {
                fields[hidden.Groups[1].Value] = WebUtility.HtmlDecode(hidden.Groups[2].Value);
            }
            HttpResponseMessage response = await client.PostAsync(Page, new FormUrlEncodedContent(fields));
            response.EnsureSuccessStatusCode();
            return await response.Content.ReadAsStringAsync();
        }

        [Theory]
        [InlineData("cct")]
        [InlineData("tunablewhite")]
        public async Task AWhiteDimmersPopUpHoldsTheColourTemperatureSliderThatSetsIt(string kind)
        {
            string node = "Actors/Dimmer/White " + kind;
            Place(node);
            _site.WriteProperty(node, "ColorChanger", kind);
            _site.WriteProperty(node, "ProcTemperature", "4000");

            string popUp = await OpenPopUpAsync("White " + kind);

            Assert.Contains("_WidgetDimmer_DimmerPanel", popUp);
            Assert.Contains("_WidgetColorTemperature_ColorTemperaturePanel", popUp);
            string identifier = Regex.Match(popUp, "data-identifier=\"(CT_[^\"]*)\"").Groups[1].Value;
            Assert.Equal("CT_White " + kind, identifier);

            string json = "{\"data\":\"{\\\"who\\\":\\\"" + identifier + "\\\",\\\"value\\\":\\\"3000\\\"}\"}";
            HttpResponseMessage set = await _site.NewClient().PostAsync("Panels/Computer/Dashboard/WidgetAjax.aspx/SetColorTemperatureValue",
                new StringContent(json, Encoding.UTF8, "application/json"));
            Assert.Equal("{\"d\":\"[OK]\"}", await set.Content.ReadAsStringAsync());
            Assert.Equal("3000", File.ReadAllText(Path.Combine(_site.DataRoot, node, "ProcTemperature.txt")).Trim('\uFEFF', ' ', '\r', '\n'));
        }

        [Fact]
        public async Task AMediaZonesPopUpHoldsTheAudioPlayer()
        {
            Place("Actors/MediaTubes/Bedroom radio");

            Assert.Contains("_PlayArea_", await OpenPopUpAsync("Bedroom radio"));
        }

        [Fact]
        public async Task AnItemsPopUpLinksToItsPosition()
        {
            Place("Sensors/Items/Spare keys");

            string popUp = await OpenPopUpAsync("Spare keys");

            Assert.Contains("Positions.aspx?path=", popUp);
            Assert.Contains("Spare keys", Regex.Match(popUp, "<span id=\"[^\"]*_LabelTitle\">[^<]*</span>").Value);
        }
    }
}
