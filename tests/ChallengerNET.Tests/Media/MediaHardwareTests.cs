using System.Collections.Generic;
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
    /// The media hardware configuration: new mixers, sources and stores, and a source's configuration page.
    /// </summary>
    [Collection("Site")]
    public class MediaHardwareTests
    {
        private const string Config = "Panels/Computer/Media/Config/";

        private readonly SiteFixture _site;

        public MediaHardwareTests(SiteFixture site)
        {
            _site = site;
            // The mixer template as SampleData/Templates ships it, beside the data root.
            string output = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates", "Actors.MediaMixers.Mixer", "Outputs", "Out1");
            Directory.CreateDirectory(output);
            File.WriteAllText(Path.Combine(output, "Description.txt"), "Output 1");
        }

        [Fact]
        public async Task PopUpNewMediaMixerCreatesTheMixer()
        {
            string page = await Post(Config + "PopUpNewMediaMixer.aspx", "ButtonSave", new Dictionary<string, string>
            {
                ["TextBoxName"] = "Hall mixer",
                ["TextBoxDescription"] = "Mixer in the hall",
                ["ListBoxType"] = null,
            });

            string mixer = Path.Combine(_site.DataRoot, "Actors", "MediaMixers", "Hall mixer");
            Assert.Equal("Mixer in the hall", Read(mixer, "Description"));
            Assert.True(File.Exists(Path.Combine(mixer, "Outputs", "Out1", "Description.txt")));
            Assert.Contains("MediaMixers.aspx?entryname=Hall", page);
        }

        [Fact]
        public async Task MediaMixersIsRefusedWithoutLicence()
        {
            // The mixers' configuration is not in the free version, and CPPS answers "unlicensed" here.
            HttpResponseMessage response = await _site.NewClient().GetAsync(Config + "MediaMixers.aspx");

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task PopUpNewSourceCreatesTheSourceAndItsConfigPageSaves()
        {
            await Post(Config + "PopUpNewSource.aspx?mediatube=Living&postbackid=x", "ButtonSave", new Dictionary<string, string>
            {
                ["TextBoxName"] = "TV",
                ["TextBoxDescription"] = "Television",
            });
            string source = Path.Combine(_site.DataRoot, "Actors", "MediaTubes", "Living", "Sources", "TV");
            Assert.Equal("Television", Read(source, "Description"));

            await Devices.ConfigPage.SaveName(_site, Config + "ConfigExternalSource.aspx?Path=" + WebUtility.UrlEncode(source), "Living room TV", "ConfigTab");

            Assert.Equal("Living room TV", Read(source, "Description"));
            Assert.Equal(string.Empty, Read(source, "ConnectedToTube"));
        }

        [Fact]
        public async Task PopUpNewSourceIsRefusedWithoutTheAddRight()
        {
            // The terminal has level 0; the right is raised above it.
            _site.WriteProperty("System/Security/UserRights", "MediaAudio_Add", "3");
            try
            {
                HttpResponseMessage response = await _site.NewClient().GetAsync(Config + "PopUpNewSource.aspx?mediatube=Living&postbackid=x");

                Assert.Equal(HttpStatusCode.Found, response.StatusCode);
                Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.ToString());
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserRights", "MediaAudio_Add");
            }
        }

        [Fact]
        public async Task ASourcesMixerChosenInTheSecondSlotIsSavedOnTheSecondLine()
        {
            Directory.CreateDirectory(Path.Combine(_site.DataRoot, "Actors", "MediaMixers", "Den mixer", "Outputs", "Out1"));
            string source = Path.Combine(_site.DataRoot, "Actors", "MediaTubes", "Den", "Sources", "Radio");
            Directory.CreateDirectory(source);

            await Post(Config + "ConfigExternalSource.aspx?Path=" + WebUtility.UrlEncode(source), "ConfigTab$ButtonSave1", new Dictionary<string, string>
            {
                ["ListBoxTubeSwitchMixer2"] = "Den mixer",
            });

            // The first slot is left empty: its line stays, so the mixer loads into the second slot again.
            string[] lines = File.ReadAllLines(Path.Combine(source, "MixerSwitch.txt"));
            Assert.Equal(string.Empty, lines[0]);
            Assert.Equal("Den mixer/", lines[1]);
        }

        [Fact]
        public async Task PopUpNewMediaStoreRefusesAMissingMusicFolder()
        {
            string page = await Post(Config + "PopUpNewMediaStore.aspx?postbackid=x", "ButtonSave", new Dictionary<string, string>
            {
                ["TextBoxName"] = "Attic",
                ["TextBoxMusicFilePath"] = Path.Combine(_site.DataRoot, "no such folder"),
            });

            Assert.DoesNotContain("hidePopUp(); var btn", page);
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Controls", "MediaServices", "MediaStores", "Attic")));
        }

        [Fact]
        public async Task PopUpNewMediaStoreCreatesTheStore()
        {
            string music = Path.Combine(_site.DataRoot, "..", "Music");
            Directory.CreateDirectory(music);

            string page = await Post(Config + "PopUpNewMediaStore.aspx?postbackid=x", "ButtonSave", new Dictionary<string, string>
            {
                ["TextBoxName"] = "Cellar",
                ["TextBoxMusicFilePath"] = music + "\\",
            });

            Assert.Contains("hidePopUp(); var btn", page);
            Assert.Equal(music, Read(Path.Combine(_site.DataRoot, "Controls", "MediaServices", "MediaStores", "Cellar"), "MusicFilePath"));
        }

        /// <summary>
        /// Opens the page and clicks the button with the fields given (a null value takes the list's first option).
        /// </summary>
        private async Task<string> Post(string url, string button, Dictionary<string, string> fields)
        {
            HttpClient client = _site.NewClient();
            HttpResponseMessage opened = await client.GetAsync(url);
            string page = await opened.Content.ReadAsStringAsync();
            Assert.True(opened.StatusCode == HttpStatusCode.OK, page);
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"hidden\"[^>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            form["__EVENTTARGET"] = Name(page, button + "$ImageButton");
            form["__EVENTARGUMENT"] = string.Empty;
            foreach (KeyValuePair<string, string> field in fields)
            {
                string name = Name(page, field.Key);
                form[name] = field.Value ?? WebUtility.HtmlDecode(Regex.Match(page, "name=\"" + Regex.Escape(name) + "\"[^>]*>\\s*<option[^>]*value=\"([^\"]*)\"").Groups[1].Value);
            }
            var body = new StringBuilder();
            foreach (KeyValuePair<string, string> field in form)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            HttpResponseMessage response = await client.PostAsync(url, new StringContent(body.ToString(), Encoding.UTF8, "application/x-www-form-urlencoded"));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, answer);
            return answer;
        }

        private static string Name(string page, string control)
        {
            string name = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(control) + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), control + " not in " + page);
            return name;
        }

        private static string Read(string node, string name)
        {
            string file = Path.Combine(node, name + ".txt");
            Assert.True(File.Exists(file), file);
            return File.ReadAllText(file).Trim('\uFEFF', ' ', '\r', '\n');
        }
    }
}
