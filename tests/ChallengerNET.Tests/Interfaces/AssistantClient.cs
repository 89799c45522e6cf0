using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Interfaces
{
    /// <summary>
    /// Opens the assistant pages in the served site and posts them back as a user's click would.
    /// </summary>
    internal sealed class AssistantClient
    {
        public const string Assistants = "Panels/Computer/Assistants/";
        private readonly SiteFixture _site;
        private readonly HttpClient _client;

        public AssistantClient(SiteFixture site)
        {
            _site = site;
            _client = site.NewClient();
        }

        public string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        public async Task<string> Get(string url)
        {
            HttpResponseMessage response = await _client.GetAsync(url);
            string page = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, page);
            return page;
        }

        /// <summary>
        /// Opens the page and posts it back as a click on the control named (a button, an image
        /// button with its click position, or "__target" for a __doPostBack of that target), with
        /// the given form values; answers the response.
        /// </summary>
        public async Task<HttpResponseMessage> Post(string url, string button, Dictionary<string, string> values = null)
        {
            string page = await Get(url);
            var form = new Dictionary<string, string>();
            foreach (Match hidden in Regex.Matches(page, "<input type=\"hidden\" name=\"([^\"]*)\" id=\"[^\"]*\" value=\"([^\"]*)\""))
            {
                form[hidden.Groups[1].Value] = WebUtility.HtmlDecode(hidden.Groups[2].Value);
            }
            // As a browser does: the text boxes' values and the lists' selected entries.
            foreach (Match text in Regex.Matches(page, "<input name=\"([^\"]*)\" type=\"text\" value=\"([^\"]*)\""))
            {
                form[text.Groups[1].Value] = WebUtility.HtmlDecode(text.Groups[2].Value);
            }
            foreach (Match select in Regex.Matches(page, "<select name=\"([^\"]*)\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match selected = Regex.Match(select.Groups[2].Value, "<option selected=\"selected\" value=\"([^\"]*)\"");
                if (selected.Success)
                {
                    form[select.Groups[1].Value] = WebUtility.HtmlDecode(selected.Groups[1].Value);
                }
            }
            if (button.StartsWith("__"))
            {
                form["__EVENTTARGET"] = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(button.Substring(2)) + ")\"").Groups[1].Value.Replace(':', '$');
            }
            else
            {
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
            }
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                Match field = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(value.Key) + ")\"");
                form[field.Success ? field.Groups[1].Value : value.Key] = value.Value;
            }
            return await _client.PostAsync(url, new FormUrlEncodedContent(form));
        }

        public async Task<string> Click(string url, string button, Dictionary<string, string> values = null)
        {
            HttpResponseMessage response = await Post(url, button, values);
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, answer);
            return answer;
        }
    }
}
