using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Energy
{
    /// <summary>
    /// Posts a page back as the browser does on a click.
    /// </summary>
    internal static class Browser
    {
        /// <summary>
        /// Posts the page (fetched first when not given) back as the browser does on a click on the
        /// button whose name ends with the pattern given (the first match): its text, hidden and text-area
        /// fields with their values, changed by the given values (their names matched likewise). An image
        /// button is posted with its click point, a submit button with its name. A redirect answers its address.
        /// </summary>
        public static async Task<string> Send(HttpClient client, string url, string page, string button,
            Dictionary<string, string> values = null, HttpStatusCode expected = HttpStatusCode.OK)
        {
            page = page ?? await client.GetStringAsync(url);
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^<>]*type=\"(?:text|hidden)\"[^<>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] =
                    WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            foreach (Match area in Regex.Matches(page, "<textarea[^<>]*name=\"([^\"]*)\"[^<>]*>\r?\n?([^<]*)</textarea>"))
            {
                form[area.Groups[1].Value] = WebUtility.HtmlDecode(area.Groups[2].Value);
            }
            Match tag = Regex.Match(page, "<input[^<>]*name=\"([^\"]*" + button + ")\"[^<>]*>");
            string name = tag.Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), page);
            if (tag.Value.Contains("type=\"image\""))
            {
                form[name + ".x"] = "5";
                form[name + ".y"] = "5";
            }
            else
            {
                form[name] = string.Empty;
            }
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                string field = Regex.Match(page, "name=\"([^\"]*" + value.Key + ")\"").Groups[1].Value;
                Assert.False(string.IsNullOrEmpty(field), value.Key + page);
                form[field] = value.Value;
            }
            // Encoded here: FormUrlEncodedContent refuses a field as long as a big view state.
            string body = string.Join("&", form.Select(field => WebUtility.UrlEncode(field.Key) + "=" + WebUtility.UrlEncode(field.Value)));
            HttpResponseMessage response = await client.PostAsync(url, new StringContent(body, Encoding.UTF8, "application/x-www-form-urlencoded"));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == expected, response.StatusCode + " " + response.Headers.Location + answer);
            return expected == HttpStatusCode.Found ? response.Headers.Location.ToString() : answer;
        }
    }
}
