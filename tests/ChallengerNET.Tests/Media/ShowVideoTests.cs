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
    /// The video panel (099's ShowVideo) with the distributions the configuration pages make under Actors/MediaConsumer.
    /// </summary>
    [Collection("Site")]
    public class ShowVideoTests
    {
        private const string Video = "Panels/Computer/Video/";

        private readonly SiteFixture _site;

        public ShowVideoTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ADistributionMadeInThePopUpShowsItsSourceAndOpensItsConfiguration()
        {
            HttpClient client = _site.NewClient();
            await Click(client, Video + "PopUpNewVideo.aspx", "ButtonSave", new Dictionary<string, string> { ["TextBoxName"] = "Lounge", ["ListBoxCopyOf"] = "----" });
            await Click(client, Video + "EditConfig.aspx?entryname=Lounge", "ButtonNew", new Dictionary<string, string> { ["TextBoxNewSourceName"] = "Dvd" });

            string answer = await Click(client, Video + "ShowVideo.aspx?consumer=Lounge", "ButtonConfig", null);

            string config = Regex.Match(answer, "setUrlOfCurrentIframe\\('([^']*)'").Groups[1].Value;
            Assert.Contains("EditConfig.aspx?entryname=Lounge", config);
            HttpResponseMessage opened = await client.GetAsync(new System.Uri(new System.Uri(client.BaseAddress, Video + "ShowVideo.aspx"), config));
            Assert.Equal(HttpStatusCode.OK, opened.StatusCode);
        }

        [Fact]
        public async Task ChoosingASourceStoresItAndRunsItsSelectProgram()
        {
            _site.WriteProperty("Actors/Relais/Dvd power", "ProcValue", "0");
            _site.WriteProperty("Actors/MediaConsumer/Study/Sources/Dvd", "Prg_Select", "RelaisOn \"Dvd power\"");

            await Click(_site.NewClient(), Video + "ShowVideo.aspx?consumer=Study", "ButtonDvd", null);

            Assert.Equal("Dvd", Read("Actors/MediaConsumer/Study", "ActSource"));
            Assert.Equal("1", Read("Actors/Relais/Dvd power", "ProcValue"));
        }

        /// <summary>
        /// Opens the page and posts it back as a click on the image button, with its hidden and text fields and the fields given.
        /// </summary>
        private static async Task<string> Click(HttpClient client, string url, string button, Dictionary<string, string> fields)
        {
            string page = await client.GetStringAsync(url);
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            string name = Name(page, button + "$ImageButton");
            form[name + ".x"] = "5";
            form[name + ".y"] = "5";
            foreach (KeyValuePair<string, string> field in fields ?? new Dictionary<string, string>())
            {
                form[Name(page, field.Key)] = field.Value;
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

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            Assert.True(File.Exists(file), file);
            return File.ReadAllText(file).Trim('\uFEFF', ' ', '\r', '\n');
        }
    }
}
