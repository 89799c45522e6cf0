using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>
    /// Opens a device configuration page, changes the name in the common tab (or the tab named) and saves it, as a user does.
    /// </summary>
    internal static class ConfigPage
    {
        public static async Task SaveName(SiteFixture site, string url, string name, string tab = "ConfigTabCommon")
        {
            HttpClient client = site.NewClient();
            HttpResponseMessage opened = await client.GetAsync(url);
            string page = await opened.Content.ReadAsStringAsync();
            Assert.True(opened.StatusCode == HttpStatusCode.OK, page);
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
            {
                string field = Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value;
                form[field] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            string button = Regex.Match(page, "name=\"([^\"]*" + tab + "\\$ButtonSave1\\$ImageButton)\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(button), page);
            form[button + ".x"] = "5";
            form[button + ".y"] = "5";
            form[Regex.Match(page, "name=\"([^\"]*TextBoxDescription)\"").Groups[1].Value] = name;
            // The view state is longer than FormUrlEncodedContent takes under Mono.
            var body = new System.Text.StringBuilder();
            foreach (KeyValuePair<string, string> field in form)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            HttpResponseMessage response = await client.PostAsync(url, new StringContent(body.ToString(), System.Text.Encoding.UTF8, "application/x-www-form-urlencoded"));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, answer);
        }

        public static string Read(SiteFixture site, string node, string name)
        {
            return File.ReadAllText(Path.Combine(site.DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }
    }
}
