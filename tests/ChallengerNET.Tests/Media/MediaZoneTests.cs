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
    /// The media zone's and the mixer's configuration pages.
    /// </summary>
    [Collection("Site")]
    public class MediaZoneTests
    {
        private const string Config = "Panels/Computer/Media/Config/";

        private readonly SiteFixture _site;

        public MediaZoneTests(SiteFixture site)
        {
            _site = site;
            // The mixer template as SampleData/Templates ships it, beside the data root.
            string output = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates", "Actors.MediaMixers.Mixer", "Outputs", "Out1");
            Directory.CreateDirectory(output);
            File.WriteAllText(Path.Combine(output, "Description.txt"), "Output 1");
        }

        [Fact]
        public async Task ConfigMediaTubeShowsItsSourcesAndStoresAndSaves()
        {
            _site.WriteProperty("Actors/MediaTubes/Studio", "Description", "Studio");
            _site.WriteProperty("Actors/MediaTubes/Studio/Sources/Tuner", "Description", "Old tuner");
            _site.WriteProperty("Controls/MediaServices/MediaStores/_Main", "MusicFilePath", _site.DataRoot);
            string url = Config + "ConfigMediaTube.aspx?entryname=Studio";

            string page = await _site.NewClient().GetStringAsync(url);
            Assert.Contains("SourceTuner", page);
            Assert.Contains("MediaStore_Main", page);

            await Devices.ConfigPage.SaveName(_site, url, "Studio speakers");

            Assert.Equal("Studio speakers", Devices.ConfigPage.Read(_site, "Actors/MediaTubes/Studio", "Description"));
            Assert.Equal("120", Devices.ConfigPage.Read(_site, "Actors/MediaTubes/Studio", "StopDelayInSec"));
            Assert.Equal("False", Devices.ConfigPage.Read(_site, "Actors/MediaTubes/Studio/Announce", "Active"));
        }

        [Fact]
        public async Task ConfigMediaTubeRefusesANameOutsideTheZones()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Config + "ConfigMediaTube.aspx?entryname=..%5CMediaMixers");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.ToString());
            Assert.False(File.Exists(Path.Combine(_site.DataRoot, "Actors", "MediaMixers", "StopDelayInSec.txt")));
        }

        [Fact]
        public async Task ConfigMediaTubeKeepsTheMixerOutputsOfTheZone()
        {
            _site.WriteProperty("Actors/MediaMixers/Deck/Outputs/Out2", "Description", "Zone 2");
            _site.WriteProperty("Actors/MediaTubes/Loft", "MixerVolumeControl", "Deck/Out2");
            File.WriteAllText(Path.Combine(_site.DataRoot, "Actors", "MediaTubes", "Loft", "MixerTubeSwitch.txt"), "Deck/Out2\r\n");
            HttpClient client = _site.NewClient();
            string url = Config + "ConfigMediaTube.aspx?entryname=Loft";
            string page = await client.GetStringAsync(url);

            await ConfigForm.Post(client, url, page, "ConfigTabCommon$ButtonSave1$ImageButton", new Dictionary<string, string>());

            Assert.Equal("Deck/Out2", Devices.ConfigPage.Read(_site, "Actors/MediaTubes/Loft", "MixerTubeSwitch"));
            Assert.Equal("Deck/Out2", Devices.ConfigPage.Read(_site, "Actors/MediaTubes/Loft", "MixerVolumeControl"));
            Assert.False(File.Exists(Path.Combine(_site.DataRoot, "Actors", "MediaTubes", "Loft", "MixerPowerControl.txt")));
        }

        [Fact]
        public async Task ConfigMediaTubeKeepsATubeSwitchAfterAnEmptyRowInItsRow()
        {
            _site.WriteProperty("Actors/MediaMixers/Rack/Outputs/Out1", "Description", "Zone 1");
            _site.WriteProperty("Actors/MediaTubes/Attic", "Description", "Attic");
            File.WriteAllText(Path.Combine(_site.DataRoot, "Actors", "MediaTubes", "Attic", "MixerTubeSwitch.txt"), "\r\nRack/Out1\r\n");
            HttpClient client = _site.NewClient();
            string url = Config + "ConfigMediaTube.aspx?entryname=Attic";
            string page = await client.GetStringAsync(url);

            await ConfigForm.Post(client, url, page, "ConfigTabCommon$ButtonSave1$ImageButton", new Dictionary<string, string>());

            string[] lines = File.ReadAllLines(Path.Combine(_site.DataRoot, "Actors", "MediaTubes", "Attic", "MixerTubeSwitch.txt"));
            Assert.Equal("", lines[0]);
            Assert.Equal("Rack/Out1", lines[1]);
        }

        [Fact]
        public async Task ConfigMediaMixerRefusesANameOutsideTheMixers()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Config + "ConfigMediaMixer.aspx?entryname=..%5CMediaTubes");

            // The page's 400 reaches Application_Error wrapped as an unhandled error: the browser goes to the error page.
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task ConfigMediaMixerOpensTheNewMixerAndSaves()
        {
            await NewMixer("Cellar mixer");
            string url = Config + "ConfigMediaMixer.aspx?entryname=" + WebUtility.UrlEncode("Cellar mixer");

            await Devices.ConfigPage.SaveName(_site, url, "Mixer in the cellar");

            Assert.Equal("Mixer in the cellar", Devices.ConfigPage.Read(_site, "Actors/MediaMixers/Cellar mixer", "Description"));
            Assert.Equal("Output 1", Devices.ConfigPage.Read(_site, "Actors/MediaMixers/Cellar mixer/Outputs/Out1", "Description"));
        }

        private async Task NewMixer(string name)
        {
            HttpClient client = _site.NewClient();
            string url = Config + "PopUpNewMediaMixer.aspx";
            string page = await client.GetStringAsync(url);
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"hidden\"[^>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            form["__EVENTTARGET"] = Regex.Match(page, "name=\"([^\"]*ButtonSave\\$ImageButton)\"").Groups[1].Value;
            form[Regex.Match(page, "name=\"([^\"]*TextBoxName)\"").Groups[1].Value] = name;
            Match type = Regex.Match(page, "name=\"([^\"]*ListBoxType)\"[^>]*>\\s*<option[^>]*value=\"([^\"]*)\"");
            form[type.Groups[1].Value] = WebUtility.HtmlDecode(type.Groups[2].Value);
            var body = new StringBuilder();
            foreach (KeyValuePair<string, string> field in form)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            HttpResponseMessage response = await client.PostAsync(url, new StringContent(body.ToString(), Encoding.UTF8, "application/x-www-form-urlencoded"));
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.True(Directory.Exists(Path.Combine(_site.DataRoot, "Actors", "MediaMixers", name)));
        }
    }
}
