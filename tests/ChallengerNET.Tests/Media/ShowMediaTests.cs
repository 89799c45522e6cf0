using System;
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
    /// The media page ShowMedia on the sample media tube Living in the served site.
    /// </summary>
    [Collection("Site")]
    public class ShowMediaTests
    {
        private const string Url = "Panels/Computer/Media/ShowMedia.aspx?mediatube=Living";

        private readonly SiteFixture _site;

        public ShowMediaTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheJukeboxListsTheTitlesOfTheMediaStore()
        {
            string store = Path.GetFullPath(Path.Combine(_site.DataRoot, "..", "ShowMediaStore"));
            Directory.CreateDirectory(Path.Combine(store, "Music", "Files", "Sample Band", "Sample Album"));
            File.WriteAllText(Path.Combine(store, "Music", "Files", "Sample Band", "Sample Album", "Sample Song.mp3"), "x");
            _site.WriteProperty("Controls/MediaServices/MediaStores/_Main", "FilePath", store);

            string page = await _site.NewClient().GetStringAsync(Url);

            Assert.Contains("Sample Song", page);
        }

        [Fact]
        public async Task ChoosingAStationPlaysItOnTheMediaTube()
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(Url);

            page = await Post(client, page, new Dictionary<string, string> { ["Mode"] = "Radio" });
            Assert.Contains("Sample Radio", page);
            await Post(client, page, new Dictionary<string, string> { ["Mode"] = "Radio", ["Command"] = "MainClick", ["__EVENTARGUMENT"] = "Sample Radio" });

            Assert.Equal("PlayRadio|Sample Radio", File.ReadAllText(Path.Combine(_site.DataRoot, "Actors", "MediaTubes", "Living", "PlayCommand.txt")).Trim('\uFEFF', '\r', '\n'));
        }

        [Fact]
        public async Task AMediaTubeThatIsNotThereIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Media/ShowMedia.aspx?mediatube=Nowhere");

            Assert.Contains("GeneralError.aspx", response.Headers.Location?.ToString() ?? string.Empty);
        }

        private static async Task<string> Post(HttpClient client, string page, Dictionary<string, string> values)
        {
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
                ["__EVENTTARGET"] = string.Empty,
            };
            foreach (KeyValuePair<string, string> value in values)
            {
                form[value.Key] = value.Value;
            }
            HttpResponseMessage response = await client.PostAsync(Url, new FormUrlEncodedContent(form));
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
