using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The director's presets page (158) with its preset tabs (129) in the served site.</summary>
    [Collection("Site")]
    public class ConfigPresetsTests
    {
        private readonly SiteFixture _site;

        public ConfigPresetsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task CreatingAPresetMakesItsFolderWithTheDirectorsValue()
        {
            _site.WriteProperty("Actors/Directors/Bath heating", "ProcValue", "21.5");
            const string url = "Panels/Computer/Assistants/SetDirector/ConfigPresets.aspx?entryname=Bath+heating";
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);

            HttpResponseMessage response = await client.PostAsync(url, Form(page, "ButtonCreatePreset", "Night"));

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.Equal("21.5", File.ReadAllText(Path.Combine(_site.DataRoot, "Actors/Directors/Bath heating/Presets/Night/P_ProcValue.txt")).Trim('\uFEFF', ' ', '\r', '\n'));
            // The page then shows the preset as a tab of its own.
            Assert.Contains("DirectorValue", await client.GetStringAsync(url));
        }

        [Fact]
        public async Task AnEmptyNameIsRefused()
        {
            _site.WriteProperty("Actors/Directors/Hall heating", "ProcValue", "20");
            const string url = "Panels/Computer/Assistants/SetDirector/ConfigPresets.aspx?entryname=Hall+heating";
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);

            HttpResponseMessage response = await client.PostAsync(url, Form(page, "ButtonCreatePreset", " "));

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Empty(Directory.GetDirectories(Path.Combine(_site.DataRoot, "Actors/Directors/Hall heating/Presets")));
        }

        private static StringContent Form(string page, string button, string name)
        {
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            string image = Regex.Match(page, "name=\"([^\"]*" + button + "\\$ImageButton)\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(image), page);
            form[image + ".x"] = "5";
            form[image + ".y"] = "5";
            form[Regex.Match(page, "name=\"([^\"]*TextBoxName)\"").Groups[1].Value] = name;
            var body = new System.Text.StringBuilder();
            foreach (KeyValuePair<string, string> field in form)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            return new StringContent(body.ToString(), System.Text.Encoding.UTF8, "application/x-www-form-urlencoded");
        }
    }
}
