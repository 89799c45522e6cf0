using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// A served page posted back as a browser posts it: every hidden, text and select field with
    /// its value, some set anew (found by the end of their names), and a click on one image button.
    /// </summary>
    internal sealed class BrowserForm
    {
        private readonly HttpClient _client;

        public string Url { get; private set; }
        public HttpResponseMessage Response { get; private set; }
        public string Body { get; private set; }

        public BrowserForm(HttpClient client)
        {
            _client = client;
        }

        public async Task GetAsync(string url)
        {
            Url = url;
            Response = await _client.GetAsync(url);
            Body = await Response.Content.ReadAsStringAsync();
        }

        public async Task ClickAsync(string button, IDictionary<string, string> values = null)
        {
            var fields = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(Body, "<input [^>]*type=\"(?:hidden|text|password)\"[^>]*>"))
            {
                string name = Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value;
                fields[name] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            foreach (Match select in Regex.Matches(Body, "<select name=\"([^\"]*)\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match option = Regex.Match(select.Groups[2].Value, "<option selected=\"selected\" value=\"([^\"]*)\"");
                if (!option.Success)
                {
                    option = Regex.Match(select.Groups[2].Value, "<option value=\"([^\"]*)\"");
                }
                fields[select.Groups[1].Value] = WebUtility.HtmlDecode(option.Groups[1].Value);
            }
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                fields[Name(value.Key)] = value.Value;
            }
            string image = Name(button + "$ImageButton");
            fields[image + ".x"] = "5";
            fields[image + ".y"] = "5";
            // Encoded here: FormUrlEncodedContent refuses the long view state of the configuration pages.
            var body = new List<string>();
            foreach (KeyValuePair<string, string> field in fields)
            {
                body.Add(WebUtility.UrlEncode(field.Key) + "=" + WebUtility.UrlEncode(field.Value));
            }
            Response = await _client.PostAsync(Url, new StringContent(string.Join("&", body), Encoding.UTF8, "application/x-www-form-urlencoded"));
            Body = await Response.Content.ReadAsStringAsync();
        }

        public string Name(string end)
        {
            return Regex.Match(Body, "name=\"([^\"]*" + Regex.Escape(end) + ")\"").Groups[1].Value;
        }
    }
}
