using System;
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
    /// The radio and music pop-ups on the media library in the served site.
    /// </summary>
    [Collection("Site")]
    public class MediaPopUpTests
    {
        private readonly SiteFixture _site;

        public MediaPopUpTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheRadioPopUpAddsTheStationToAFavouritesList()
        {
            string list = Station("Radio One", "Evening", string.Empty);
            string url = "Panels/Computer/Media/PopUpRadio.aspx?id=" + WebUtility.UrlEncode("Radio One") + "&pattern=radiofavorites||";
            HttpClient client = _site.NewClient();

            string page = await Post(client, url, await client.GetStringAsync(url), "ButtonAdd$ImageButton", null);
            await Post(client, url, page, null, new Dictionary<string, string> { ["__EVENTTARGET"] = "ListBoxFavorites", ["ListBoxFavorites"] = "Evening" });

            Assert.Equal(new[] { "Radio One" }, File.ReadAllLines(list));
        }

        [Fact]
        public async Task TheRadioPopUpRemovesTheStationFromTheListItWasOpenedOn()
        {
            string list = Station("Radio Two", "Morning", "Radio Two\r\nOther\r\n");
            string url = "Panels/Computer/Media/PopUpRadio.aspx?id=" + WebUtility.UrlEncode("Radio Two") + "&pattern=radiofavorites||Morning";
            HttpClient client = _site.NewClient();

            await Post(client, url, await client.GetStringAsync(url), "ButtonRemove$ImageButton", null);

            Assert.Equal(new[] { "Other" }, File.ReadAllLines(list));
        }

        [Fact]
        public async Task TheRadioPopUpRefusesAnEmptyStreamAddress()
        {
            Station("Radio Three", "Noon", string.Empty);
            string url = "Panels/Computer/Media/PopUpRadio.aspx?id=" + WebUtility.UrlEncode("Radio Three") + "&pattern=radiofavorites||";
            HttpClient client = _site.NewClient();

            string page = await Post(client, url, await client.GetStringAsync(url), "ButtonEditURL$ImageButton", new Dictionary<string, string> { ["StreamURL"] = string.Empty });

            Assert.Contains("altavioAlert(", page);
            Assert.Equal("http://127.0.0.1/three", File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "MediaServices", "RadioChannels", "Radio Three", "StreamUrl.txt")).Trim('\uFEFF', '\r', '\n'));
        }

        [Fact]
        public async Task TheMusicPopUpAddsTheTitleToAPlaylist()
        {
            string store = Path.GetFullPath(Path.Combine(_site.DataRoot, "..", "MusicStore"));
            string song = Path.Combine(store, "Music", "Files", "Some Band", "First Album", "Song.mp3");
            Directory.CreateDirectory(Path.GetDirectoryName(song));
            File.WriteAllText(song, "x");
            Directory.CreateDirectory(Path.Combine(store, "Music", "Playlists"));
            string playlist = Path.Combine(store, "Music", "Playlists", "Party.m3u");
            File.WriteAllText(playlist, string.Empty);
            _site.WriteProperty("Controls/MediaServices/MediaStores/_Main", "FilePath", store);
            string url = "Panels/Computer/Media/PopUpMusic.aspx?metadata=" + WebUtility.UrlEncode(Convert.ToBase64String(Encoding.UTF8.GetBytes(song))) + "&pattern=musicartist||";
            HttpClient client = _site.NewClient();

            string page = await client.GetStringAsync(url);
            Assert.Contains("Some Band", page);
            page = await Post(client, url, page, "ButtonAdd$ImageButton", null);
            await Post(client, url, page, null, new Dictionary<string, string> { ["__EVENTTARGET"] = "ListBoxPlaylists", ["ListBoxPlaylists"] = "Party" });

            Assert.Equal(new[] { song }, File.ReadAllLines(playlist));
        }

        /// <summary>
        /// A station in the data root with its stream address, and a favourites list holding the text given.
        /// </summary>
        private string Station(string id, string list, string listText)
        {
            _site.WriteProperty("Controls/MediaServices/RadioChannels/" + id, "Description", id);
            _site.WriteProperty("Controls/MediaServices/RadioChannels/" + id, "StreamUrl", "http://127.0.0.1/" + id.Split(' ')[1].ToLowerInvariant());
            string folder = Path.Combine(_site.DataRoot, "Controls", "MediaServices", "RadioChannels", "_Favorites");
            Directory.CreateDirectory(folder);
            File.WriteAllText(Path.Combine(folder, list + ".txt"), listText);
            return Path.Combine(folder, list + ".txt");
        }

        /// <summary>
        /// Posts the page back as a click on the button named (or as the event target given), with the given
        /// form values; answers the page returned.
        /// </summary>
        private static async Task<string> Post(HttpClient client, string url, string page, string button, Dictionary<string, string> values)
        {
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
            };
            if (button != null)
            {
                string name = Name(page, button);
                form[name + ".x"] = "5";
                form[name + ".y"] = "5";
            }
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                form[value.Key.StartsWith("__") ? value.Key : Name(page, value.Key)] = value.Key == "__EVENTTARGET" ? Name(page, value.Value) : value.Value;
            }
            HttpResponseMessage response = await client.PostAsync(url, new FormUrlEncodedContent(form));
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

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
