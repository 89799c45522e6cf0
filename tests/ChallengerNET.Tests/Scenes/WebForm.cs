using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Scenes
{
    /// <summary>
    /// A page of the served site as a browser holds it: GET it, then post it back with its hidden
    /// and text fields and the fields a click or an entry adds.
    /// </summary>
    internal sealed class WebForm
    {
        private readonly HttpClient _client;

        public string Url { get; private set; }
        public string Html { get; private set; }
        public HttpResponseMessage Response { get; private set; }

        private WebForm(HttpClient client)
        {
            _client = client;
        }

        public static async Task<WebForm> OpenAsync(HttpClient client, string url)
        {
            var form = new WebForm(client) { Url = url };
            form.Response = await client.GetAsync(url);
            form.Html = await form.Response.Content.ReadAsStringAsync();
            Assert.True(form.Response.StatusCode == HttpStatusCode.OK, form.Html);
            return form;
        }

        /// <summary>
        /// The full name of the one field whose name ends with <paramref name="suffix"/>.
        /// </summary>
        public string Field(string suffix)
        {
            return Regex.Matches(Html, "name=\"([^\"]*)\"").Cast<Match>().Select(m => WebUtility.HtmlDecode(m.Groups[1].Value))
                .Distinct().Single(n => n.EndsWith(suffix));
        }

        /// <summary>
        /// Posts the page back with <paramref name="values"/> (a key ending in "$ImageButton" is
        /// clicked) and keeps the answer as the page.
        /// </summary>
        public async Task<HttpResponseMessage> PostAsync(IDictionary<string, string> values)
        {
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(Html, "<input[^>]*>"))
            {
                string type = Regex.Match(input.Value, "type=\"([^\"]*)\"").Groups[1].Value;
                if (type != "hidden" && type != "text")
                {
                    continue;
                }
                string name = WebUtility.HtmlDecode(Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value);
                form[name] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            foreach (var value in values)
            {
                if (value.Key.EndsWith("$ImageButton"))
                {
                    form[value.Key + ".x"] = "5";
                    form[value.Key + ".y"] = "5";
                }
                else
                {
                    form[value.Key] = value.Value;
                }
            }
            // Encoded here: FormUrlEncodedContent refuses a long view state under Mono.
            string body = string.Join("&", form.Select(field => WebUtility.UrlEncode(field.Key) + "=" + WebUtility.UrlEncode(field.Value)));
            Response = await _client.PostAsync(Url, new StringContent(body, System.Text.Encoding.UTF8, "application/x-www-form-urlencoded"));
            Html = await Response.Content.ReadAsStringAsync();
            return Response;
        }

        public Task<HttpResponseMessage> ClickAsync(string button, IDictionary<string, string> values = null)
        {
            var all = new Dictionary<string, string>(values ?? new Dictionary<string, string>()) { [button] = null };
            return PostAsync(all);
        }
    }
}
