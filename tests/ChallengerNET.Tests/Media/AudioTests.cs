using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Media
{
    /// <summary>
    /// The page of a cloud media tube (Audio), its play area and lists, and the media tube's pop-up (PopUpMedia), on
    /// the cloud media tube Terrace the tests write into the served site's data root.
    /// </summary>
    [Collection("Site")]
    public class AudioTests
    {
        private const string Audio = "Panels/Computer/Media/Audio.aspx";
        private const string Tube = "Actors/MediaTubes/Terrace";

        private readonly SiteFixture _site;

        public AudioTests(SiteFixture site)
        {
            _site = site;
            _site.WriteProperty(Tube, "Description", "Terrace");
            _site.WriteProperty(Tube, "Type", "cloud.mediatube");
            _site.WriteProperty(Tube, "ParVolume", "40");
            _site.WriteProperty(Tube, "TxDispLine1", "Sample Song");
        }

        [Fact]
        public async Task TheAudioPageOpensForACloudMediaTube()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Audio + "?mediatube=Terrace");
            string page = await response.Content.ReadAsStringAsync();

            Assert.True(response.StatusCode == HttpStatusCode.OK, page);
            Assert.Contains("Sample Song", page);
        }

        [Fact]
        public async Task ThePlayButtonSendsPlayToTheTube()
        {
            await Call("SetCommand", "{\"what\":\"play\",\"value\":\"0\",\"tube\":\"Terrace\"}");

            Assert.Equal("Play", _site.ReadProperty(Tube, "PlayCommand"));
        }

        [Fact]
        public async Task TheVolumeSliderSetsTheVolume()
        {
            await Call("SetValue", "{\"who\":\"playVolumeSlider_Terrace\",\"value\":\"120\"}");

            Assert.Equal("120", _site.ReadProperty(Tube, "ParVolume"));
        }

        [Fact]
        public async Task TheRadioListOffersTheStationsAndPlaysOne()
        {
            _site.WriteProperty(Tube + "/Audio", "Radio", "{\"Name\":\"Radio\",\"Type\":\"Radio\",\"Content\":[{\"id\":\"station1\",\"Title\":\"Terrace Radio\",\"Subtitle\":\"News\",\"Info\":\"\",\"Image\":\"\",\"image_uri\":\"\"}]}");

            string list = await Call("LoadAudioControl", "{\"data\":\"~/Panels/Computer/Media/AudioEntries\",\"tube\":\"Terrace\",\"type\":\"RadioFav\"}");
            string played = await Call("SetActPlaying", "{\"name\":\"Radio|station1\",\"tube\":\"Terrace\"}");

            Assert.Contains("Terrace Radio", list);
            Assert.Contains("Terrace Radio|News", played);
            Assert.Equal("PlayRadio|station1", _site.ReadProperty(Tube, "PlayCommand"));
        }

        [Fact]
        public async Task AControlOutsideTheMediaFolderIsNotLoaded()
        {
            string answer = await Call("LoadAudioControl", "{\"data\":\"~/UserControls/Config/ConfigRowEmptyControl\",\"tube\":\"Terrace\"}");

            Assert.Equal("{\"d\":\"\"}", answer);
        }

        [Fact]
        public async Task ATubeThatIsNoCloudTubeIsSentToTheMediaPage()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Audio + "?mediatube=Living");

            Assert.Contains("ShowMedia.aspx?mediatube=Living", response.Headers.Location?.ToString() ?? string.Empty);
        }

        [Fact]
        public async Task TheMediaPopUpOpensOnTheTubeAndOpensItsConfiguration()
        {
            string url = "Panels/Computer/Assistants/SetMedia/PopUpMedia.aspx?path=" + WebUtility.UrlEncode("\\Actors\\MediaTubes\\Terrace");
            HttpClient client = _site.NewClient();
            HttpResponseMessage response = await client.GetAsync(url);
            string page = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, page);
            Assert.Contains("Sample Song", page);

            var form = new FormUrlEncodedContent(new[]
            {
                new System.Collections.Generic.KeyValuePair<string, string>("__VIEWSTATE", Hidden(page, "__VIEWSTATE")),
                new System.Collections.Generic.KeyValuePair<string, string>("__EVENTVALIDATION", Hidden(page, "__EVENTVALIDATION")),
                new System.Collections.Generic.KeyValuePair<string, string>(Regex.Match(page, "name=\"([^\"]*hiddenConfigButton)\"").Groups[1].Value, "x"),
            });
            string answer = await (await client.PostAsync(url, form)).Content.ReadAsStringAsync();

            Assert.Contains("Media/Config/ConfigMediaTube.aspx?entryname=Terrace", answer);
        }

        [Fact]
        public async Task AnErrorNotDeliveredInTimeIsDropped()
        {
            _site.WriteProperty(Tube, "DisplayError", "Player not found");
            _site.WriteProperty(Tube, "DisplayErrorDate", System.DateTime.Now.AddMinutes(-1).ToString("dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture));

            string answer = await Call("CheckForError", "{\"tube\":\"Terrace\"}");

            Assert.DoesNotContain("Player not found", answer);
            Assert.False(File.Exists(Path.Combine(_site.DataRoot, Tube, "DisplayError.txt")));
        }

        [Fact]
        public async Task MutingSetsTheFullMuteValue()
        {
            await Call("SetCommand", "{\"what\":\"mute\",\"value\":\"true\",\"tube\":\"Terrace\"}");

            Assert.Equal("255", _site.ReadProperty(Tube, "ParMute"));
        }

        private async Task<string> Call(string method, string data)
        {
            string body = "{\"data\":\"" + data.Replace("\\", "\\\\").Replace("\"", "\\\"") + "\"}";
            HttpResponseMessage response = await _site.NewClient().PostAsync(Audio + "/" + method, new StringContent(body, Encoding.UTF8, "application/json"));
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
