using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Media
{
    /// <summary>
    /// Posts a configuration page back as the browser does.
    /// </summary>
    internal static class ConfigForm
    {
        /// <summary>
        /// Posts the page back as the browser does when the image button is clicked, with its text fields and the fields given.
        /// </summary>
        public static async Task<string> Post(HttpClient client, string url, string page, string button, Dictionary<string, string> fields)
        {
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            foreach (Match select in Regex.Matches(page, "<select[^>]*name=\"([^\"]*)\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match selected = Regex.Match(select.Groups[2].Value, "<option[^>]*selected=\"selected\"[^>]*value=\"([^\"]*)\"");
                if (selected.Success)
                {
                    form[select.Groups[1].Value] = WebUtility.HtmlDecode(selected.Groups[1].Value);
                }
            }
            string name = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(button) + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), button + " not in " + page);
            form[name + ".x"] = "5";
            form[name + ".y"] = "5";
            foreach (KeyValuePair<string, string> field in fields)
            {
                form[Regex.Match(page, "name=\"([^\"]*" + field.Key + ")\"").Groups[1].Value] = field.Value;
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

    }
}
