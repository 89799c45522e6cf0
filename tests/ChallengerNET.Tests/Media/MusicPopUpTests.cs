using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Media
{
    /// <summary>
    /// The music pop-ups ShowMedia opens on the sample media tube Living in the served site.
    /// </summary>
    [Collection("Site")]
    public class MusicPopUpTests
    {
        private const string Media = "Panels/Computer/Media/";

        private readonly SiteFixture _site;

        public MusicPopUpTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheEqualizerSavesItsBands()
        {
            _site.WriteProperty("Actors/MediaTubes/Living", "ParBass", "0");

            await Click(Media + "PopUpEqualizer.aspx?mediatube=Living", "SliderBass$ButtonClick", new Dictionary<string, string> { ["SliderBass$ActValue"] = "30" });

            Assert.Equal("30", _site.ReadProperty("Actors/MediaTubes/Living", "ParBass"));
        }

        [Fact]
        public async Task TheEqualizerRefusesATubeOutsideTheMediaTubes()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Media + "PopUpEqualizer.aspx?mediatube=" + WebUtility.UrlEncode("../../Sensors"));

            Assert.NotEqual(HttpStatusCode.OK, response.StatusCode);
        }

        [Fact]
        public async Task TheMatrixConnectsASourceToTheZone()
        {
            _site.WriteProperty("Actors/MediaTubes/Living/Sources/Tuner", "Description", "Tuner");
            _site.WriteProperty("Actors/MediaTubes/Living", "ActSource", "");

            HttpResponseMessage response = await _site.NewClient().GetAsync(Media + "PopUpMatrix.aspx?metadata=" + WebUtility.UrlEncode("Living|Tuner"));

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("SelectSource|Tuner", _site.ReadProperty("Actors/MediaTubes/Living", "PlayCommand"));
        }

        [Fact]
        public async Task TheMatrixRefusesAZoneOutsideTheMediaTubes()
        {
            _site.WriteProperty("Sensors/Reader/Matrix reader", "PlayCommand", "None");

            HttpResponseMessage response = await _site.NewClient().GetAsync(Media + "PopUpMatrix.aspx?metadata=" + WebUtility.UrlEncode("../../Sensors/Reader/Matrix reader|Tuner"));

            Assert.NotEqual(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("None", _site.ReadProperty("Sensors/Reader/Matrix reader", "PlayCommand"));
        }

        [Fact]
        public async Task TheFunctionsPopUpSkipsToTheNextTitle()
        {
            _site.WriteProperty("Actors/MediaTubes/Living", "PlayCommand", "None");

            await Click(Media + "PopUpFunctions.aspx?mediatube=Living", "button_next$ImageButton", new Dictionary<string, string>());

            Assert.Equal("PlaylistNext", _site.ReadProperty("Actors/MediaTubes/Living", "PlayCommand"));
        }

        [Fact]
        public async Task TheEqualizerResetKeepsTheVolume()
        {
            _site.WriteProperty("Actors/MediaTubes/Living", "ParVolume", "30");
            _site.WriteProperty("Actors/MediaTubes/Living", "ParTrebles", "50");

            await Click(Media + "PopUpEqualizer.aspx?mediatube=Living", "ButtonReset$ImageButton", new Dictionary<string, string>());

            Assert.Equal("30", _site.ReadProperty("Actors/MediaTubes/Living", "ParVolume"));
            Assert.Equal("0", _site.ReadProperty("Actors/MediaTubes/Living", "ParTrebles"));
        }

        [Fact]
        public async Task TheMatrixDoesNotResendTheSourceThatPlays()
        {
            _site.WriteProperty("Actors/MediaTubes/Living/Sources/Tuner", "Description", "Tuner");
            _site.WriteProperty("Actors/MediaTubes/Living", "ActSource", "Tuner");
            _site.WriteProperty("Actors/MediaTubes/Living", "PlayCommand", "None");

            await _site.NewClient().GetAsync(Media + "PopUpMatrix.aspx?metadata=" + WebUtility.UrlEncode("Living|Tuner"));

            Assert.Equal("None", _site.ReadProperty("Actors/MediaTubes/Living", "PlayCommand"));
        }

        /// <summary>
        /// Opens the page and posts it back as a click on the button named, with the given form values.
        /// </summary>
        private async Task<string> Click(string url, string button, Dictionary<string, string> values)
        {
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(url)).Content.ReadAsStringAsync();
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
            };
            string name = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(button) + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), page);
            if (name.EndsWith("ImageButton"))
            {
                form[name + ".x"] = "5";
                form[name + ".y"] = "5";
            }
            else
            {
                form[name] = "x";
            }
            foreach (KeyValuePair<string, string> value in values)
            {
                form[Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(value.Key) + ")\"").Groups[1].Value] = value.Value;
            }
            HttpResponseMessage response = await client.PostAsync(url, new FormUrlEncodedContent(form));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, answer);
            return answer;
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
