using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;

namespace ChallengerNET.Tests.TimeSwitch
{
    /// <summary>
    /// Posts a served page back as the browser does: its hidden and text fields, its selected
    /// drop-down items, the values given and a click on the image button named.
    /// </summary>
    internal static class SitePost
    {
        public static Task<HttpResponseMessage> Click(HttpClient client, string url, string page, string imageButton, Dictionary<string, string> values = null)
        {
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
            {
                string field = Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value;
                form[field] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            foreach (Match select in Regex.Matches(page, "<select name=\"([^\"]*)\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match selected = Regex.Match(select.Groups[2].Value, "selected=\"selected\" value=\"([^\"]*)\"");
                if (selected.Success) form[select.Groups[1].Value] = WebUtility.HtmlDecode(selected.Groups[1].Value);
            }
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                form[value.Key] = value.Value;
            }
            form[imageButton + ".x"] = "5";
            form[imageButton + ".y"] = "5";
            // The view state is longer than FormUrlEncodedContent takes under Mono.
            var body = new System.Text.StringBuilder();
            foreach (KeyValuePair<string, string> field in form)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            return client.PostAsync(url, new StringContent(body.ToString(), System.Text.Encoding.UTF8, "application/x-www-form-urlencoded"));
        }

        public static async Task<string> Answer(HttpResponseMessage response)
        {
            string answer = await response.Content.ReadAsStringAsync();
            Xunit.Assert.True(response.StatusCode == HttpStatusCode.OK, answer);
            return answer;
        }
    }
}
