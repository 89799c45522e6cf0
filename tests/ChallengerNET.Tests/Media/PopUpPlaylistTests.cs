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
    /// The playlist pop-up, as ShowMedia opens it on a playlist tile of the sample media tube Living.
    /// </summary>
    [Collection("Site")]
    public class PopUpPlaylistTests
    {
        private readonly SiteFixture _site;

        public PopUpPlaylistTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ShowMediaCreatesANewPlaylist()
        {
            string playlists = Playlists("Old", "e.mp3");
            HttpClient client = _site.NewClient();
            string url = "Panels/Computer/Media/ShowMedia.aspx?mediatube=Living";

            await Post(client, url, await client.GetStringAsync(url), new Dictionary<string, string>
            {
                ["Mode"] = "JukeboxPlaylists", ["SearchPattern"] = "musicplaylists", ["Command"] = "NewList|Road Trip", ["__EVENTARGUMENT"] = "NewPlaylist"
            });

            Assert.True(File.Exists(Path.Combine(playlists, "Road Trip.m3u")));
        }

        [Fact]
        public async Task RenamingAPlaylistRenamesItsFile()
        {
            string playlists = Playlists("Evening", "a.mp3");
            HttpClient client = _site.NewClient();
            string url = Url("Evening");

            await Post(client, url, await client.GetStringAsync(url), new Dictionary<string, string> { ["__EVENTTARGET"] = "ButtonRename$ImageButton", ["ListName"] = "Night" });

            Assert.False(File.Exists(Path.Combine(playlists, "Evening.m3u")));
            Assert.Equal(new[] { "a.mp3" }, File.ReadAllLines(Path.Combine(playlists, "Night.m3u")));
        }

        [Fact]
        public async Task RenamingOntoAnotherPlaylistIsRefused()
        {
            string playlists = Playlists("Morning", "b.mp3");
            File.WriteAllText(Path.Combine(playlists, "Noon.m3u"), "c.mp3\r\n");
            HttpClient client = _site.NewClient();
            string url = Url("Morning");

            string page = await Post(client, url, await client.GetStringAsync(url), new Dictionary<string, string> { ["__EVENTTARGET"] = "ButtonRename$ImageButton", ["ListName"] = "Noon" });

            Assert.Contains("altavioAlert(", page);
            Assert.True(File.Exists(Path.Combine(playlists, "Morning.m3u")));
            Assert.Equal(new[] { "c.mp3" }, File.ReadAllLines(Path.Combine(playlists, "Noon.m3u")));
        }

        [Fact]
        public async Task DeletingAPlaylistDeletesItsFile()
        {
            string playlists = Playlists("Party", "d.mp3");
            HttpClient client = _site.NewClient();
            string url = Url("Party");

            await Post(client, url, await client.GetStringAsync(url), new Dictionary<string, string> { ["__EVENTTARGET"] = "ButtonDelete$ImageButton" });

            Assert.False(File.Exists(Path.Combine(playlists, "Party.m3u")));
        }

        /// <summary>
        /// The media store's playlist folder holding the playlist named with the one line given.
        /// </summary>
        private string Playlists(string name, string line)
        {
            string store = Path.GetFullPath(Path.Combine(_site.DataRoot, "..", "PlaylistStore"));
            string playlists = Path.Combine(store, "Music", "Playlists");
            Directory.CreateDirectory(playlists);
            File.WriteAllText(Path.Combine(playlists, name + ".m3u"), line + "\r\n");
            _site.WriteProperty("Controls/MediaServices/MediaStores/_Main", "FilePath", store);
            return playlists;
        }

        private static string Url(string playlist)
        {
            return "Panels/Computer/Media/PopUpPlaylist.aspx?mediatube=Living&metadata="
                + WebUtility.UrlEncode(Convert.ToBase64String(Encoding.UTF8.GetBytes("MusicPlaylist||" + playlist)))
                + "&pattern=musicplaylist||&width=200";
        }

        /// <summary>
        /// Posts the page back with the given form values (an event target by its control's id); answers the page returned.
        /// </summary>
        private static async Task<string> Post(HttpClient client, string url, string page, Dictionary<string, string> values)
        {
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
                ["__EVENTARGUMENT"] = string.Empty,
            };
            foreach (KeyValuePair<string, string> value in values)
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
