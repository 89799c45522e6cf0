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
    /// The video distributions' configuration: PopUpNewVideo, EditConfig and EditSource under Actors/MediaConsumer.
    /// </summary>
    [Collection("Site")]
    public class VideoTests
    {
        private const string Video = "Panels/Computer/Video/";

        private readonly SiteFixture _site;

        public VideoTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task PopUpNewVideoCreatesTheDistribution()
        {
            HttpResponseMessage response = await Click(Video + "PopUpNewVideo.aspx", "ButtonSave", new Dictionary<string, string>
            {
                ["TextBoxName"] = "Beamer",
                ["TextBoxDescription"] = "Beamer in the den",
                ["ListBoxCopyOf"] = null,
            });

            Assert.Contains("top.location.href", await response.Content.ReadAsStringAsync());
            Assert.Equal("Beamer in the den", Read("Actors/MediaConsumer/Beamer", "Description"));
            Assert.True(File.Exists(Path.Combine(_site.DataRoot, "Actors", "MediaConsumer", "Beamer", "Sources", "Off", "MixerMixers.txt")));
        }

        [Fact]
        public async Task EditConfigSavesTheDistribution()
        {
            _site.WriteProperty("Actors/MediaConsumer/Den/Sources/Off", "MixerMixers", "");

            HttpResponseMessage response = await Click(Video + "EditConfig.aspx?entryname=Den", "ButtonSave", new Dictionary<string, string>
            {
                ["TextBoxDescription"] = "Den screen",
                ["Prg_On"] = "RelaisOn \"Screen\"",
            });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Equal("Den screen", Read("Actors/MediaConsumer/Den", "Description"));
            Assert.Equal("RelaisOn \"Screen\"", Read("Actors/MediaConsumer/Den", "Prg_On"));
        }

        [Fact]
        public async Task EditConfigRefusesASourceThatExists()
        {
            _site.WriteProperty("Actors/MediaConsumer/Hall/Sources/Dvd", "Description", "DVD player");

            HttpResponseMessage response = await Click(Video + "EditConfig.aspx?entryname=Hall", "ButtonNew", new Dictionary<string, string>
            {
                ["TextBoxNewSourceName"] = "Dvd",
            });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("DVD player", Read("Actors/MediaConsumer/Hall/Sources/Dvd", "Description"));
        }

        [Fact]
        public async Task EditSourceSavesASourceMadeInEditConfig()
        {
            _site.WriteProperty("Actors/MediaConsumer/Attic/Sources/Off", "MixerMixers", "");
            await Click(Video + "EditConfig.aspx?entryname=Attic", "ButtonNew", new Dictionary<string, string> { ["TextBoxNewSourceName"] = "Tuner" });
            Assert.Equal("Tuner", Read("Actors/MediaConsumer/Attic/Sources/Tuner", "Description"));

            HttpResponseMessage response = await Click(Video + "EditSource.aspx?entryname=Attic&source=Tuner", "ButtonSave", new Dictionary<string, string>
            {
                ["TextBoxDescription"] = "Satellite tuner",
                ["CheckBoxSelectorPic"] = "on",
            });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Equal("Satellite tuner", Read("Actors/MediaConsumer/Attic/Sources/Tuner", "Description"));
            Assert.Equal("Tv", Read("Actors/MediaConsumer/Attic/Sources/Tuner", "SelectorPic"));
        }

        [Fact]
        public async Task EditSourceRefusesASourceOutsideTheDistribution()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Video + "EditSource.aspx?entryname=Den&source=..");

            // The page's 400 reaches Application_Error wrapped as an unhandled error: the browser goes to the error page.
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        /// <summary>
        /// Opens the page and clicks the button with the fields given (a null value takes the list's first option).
        /// </summary>
        private async Task<HttpResponseMessage> Click(string url, string button, Dictionary<string, string> fields)
        {
            HttpClient client = _site.NewClient();
            HttpResponseMessage opened = await client.GetAsync(url);
            string page = await opened.Content.ReadAsStringAsync();
            Assert.True(opened.StatusCode == HttpStatusCode.OK, page);
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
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
            Assert.True(response.StatusCode != HttpStatusCode.InternalServerError, await response.Content.ReadAsStringAsync());
            return response;
        }

        private static string Name(string page, string control)
        {
            string name = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(control) + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), control + " not in " + page);
            return name;
        }

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            Assert.True(File.Exists(file), file);
            return File.ReadAllText(file).Trim('\uFEFF', ' ', '\r', '\n');
        }
    }
}
