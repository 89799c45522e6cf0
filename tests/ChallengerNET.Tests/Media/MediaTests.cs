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
    /// The video panel and the media file manager in the served site.
    /// </summary>
    [Collection("Site")]
    public class MediaTests
    {
        private readonly SiteFixture _site;

        public MediaTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheVideoPanelSwitchesTheConsumerOnThroughItsScript()
        {
            _site.WriteProperty("Actors/Relais/Projector power", "ProcValue", "0");
            _site.WriteProperty("Actors/MediaConsumer/Cinema/Sources/Off", "MixerMixers", "");
            _site.WriteProperty("Actors/MediaConsumer/Cinema", "Prg_On", "RelaisOn \"Projector power\"");

            await Click(_site.NewClient(), "Panels/Computer/Video/ShowVideo.aspx?consumer=Cinema", "ButtonConsumerOn$ImageButton");

            Assert.Equal("1", Read("Actors/Relais/Projector power", "ProcValue"));
        }

        [Fact]
        public async Task TheVideoPanelRefusesAConsumerOutOfTheDistributions()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Video/ShowVideo.aspx?consumer=" + WebUtility.UrlEncode("..\\..\\Outside"));

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task TheFileManagerListsTheMusicFolderOfTheMediaStore()
        {
            HttpClient client = await OpenFileManager("song.mp3");

            string page = await client.GetStringAsync("Panels/Computer/Media/Filer.aspx");

            Assert.Contains(">song.mp3<", page);
        }

        [Fact]
        public async Task TheFileManagerCreatesAFolder()
        {
            HttpClient client = await OpenFileManager("tune.mp3");
            await Click(client, "Panels/Computer/Media/Filer.aspx", "btnNewFolder");

            string page = await Click(client, "Panels/Computer/Media/Filer.aspx", "btnNewFolderSave", new Dictionary<string, string> { ["txtNewFolder"] = "Jazz" }, false);

            Assert.True(Directory.Exists(Path.Combine(_music, "Jazz")));
            Assert.Contains(">Jazz<", page);
        }

        [Fact]
        public async Task TheRenameTakesNoFileFromOutsideTheMediaStore()
        {
            await OpenFileManager("ballad.mp3");
            string outside = Path.Combine(_site.DataRoot, "..", "Outside.mp3");
            File.WriteAllText(outside, "y");

            await Post(_site.NewClient(), "Panels/Computer/Media/MusicUpdate.aspx", "ButtonRename$ImageButton", new Dictionary<string, string>
            {
                ["ListBoxMediaStore"] = "_Main",
                ["SavedFileName"] = Path.GetFullPath(outside),
                ["TextBoxRename"] = "Moved.mp3",
            }, true);

            Assert.True(File.Exists(outside));
            Assert.False(File.Exists(Path.Combine(_music, "Moved.mp3")));
        }

        [Fact]
        public async Task AnUploadedSongIsSavedInTheMediaStoreAndReported()
        {
            string store = Path.Combine(_site.DataRoot, "..", "Media-upload");
            _site.WriteProperty("Controls/MediaServices/MediaStores/_Main", "FilePath", Path.GetFullPath(store));
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync("Panels/Computer/Media/MusicUpdate.aspx");
            var form = new MultipartFormDataContent
            {
                { new StringContent(Hidden(page, "__VIEWSTATE")), "__VIEWSTATE" },
                { new StringContent(Hidden(page, "__EVENTVALIDATION")), "__EVENTVALIDATION" },
                { new StringContent("_Main"), "ListBoxMediaStore" },
                { new StringContent("x"), "ButtonUploadFile" },
                { new ByteArrayContent(new byte[] { 1, 2, 3 }), "FileUpload", "upload.mp3" },
            };

            HttpResponseMessage response = await client.PostAsync("Panels/Computer/Media/MusicUpdate.aspx", form);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.True(File.Exists(Path.Combine(store, "Music", "Files", "upload.mp3")));
        }

        private string _music;

        /// <summary>
        /// Puts a file in the main media store's music folder and goes from the music update page
        /// to the file manager with its Browse button, as the user does.
        /// </summary>
        private async Task<HttpClient> OpenFileManager(string file)
        {
            string store = Path.Combine(_site.DataRoot, "..", "Media-" + file);
            _music = Path.Combine(store, "Music", "Files");
            Directory.CreateDirectory(_music);
            File.WriteAllText(Path.Combine(_music, file), "x");
            _site.WriteProperty("Controls/MediaServices/MediaStores/_Main", "FilePath", Path.GetFullPath(store));

            HttpClient client = _site.NewClient();
            HttpResponseMessage response = await Post(client, "Panels/Computer/Media/MusicUpdate.aspx", "ButtonBrowse$ImageButton", new Dictionary<string, string> { ["ListBoxMediaStore"] = "_Main" }, true);
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("Filer.aspx", response.Headers.Location.ToString());
            return client;
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        private static async Task<string> Click(HttpClient client, string url, string button, Dictionary<string, string> values = null, bool fresh = true)
        {
            HttpResponseMessage response = await Post(client, url, button, values, fresh);
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, answer);
            return answer;
        }

        private static string _lastPage;

        /// <summary>
        /// Opens the page (or takes the page last answered) and posts it back as a click on the
        /// button named, with the given form values.
        /// </summary>
        private static async Task<HttpResponseMessage> Post(HttpClient client, string url, string button, Dictionary<string, string> values, bool fresh)
        {
            string page = fresh || _lastPage == null ? await (await client.GetAsync(url)).Content.ReadAsStringAsync() : _lastPage;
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
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                form[Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(value.Key) + ")\"").Groups[1].Value] = value.Value;
            }
            HttpResponseMessage response = await client.PostAsync(url, new FormUrlEncodedContent(form));
            _lastPage = await response.Content.ReadAsStringAsync();
            return response;
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
