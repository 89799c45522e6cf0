using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// A served page as a browser holds it: GET it, then post it back with field values or a
    /// click on one of its image buttons (found by the end of their names).
    /// </summary>
    internal sealed class WebForm
    {
        private readonly HttpClient _client;
        private readonly string _url;

        /// <summary>
        /// The last page that can be posted back.
        /// </summary>
        public string Page { get; private set; }

        /// <summary>
        /// The last answer, its text in Body.
        /// </summary>
        public HttpResponseMessage Response { get; private set; }
        public string Body { get; private set; }

        private WebForm(HttpClient client, string url)
        {
            _client = client;
            _url = url;
        }

        public static async Task<WebForm> OpenAsync(HttpClient client, string url)
        {
            var form = new WebForm(client, url);
            await form.SetAsync(await client.GetAsync(url));
            return form;
        }

        public string Name(string end)
        {
            return Regex.Match(Page, "name=\"([^\"]*" + Regex.Escape(end) + ")\"").Groups[1].Value;
        }

        public Task PostAsync(IDictionary<string, string> values)
        {
            var fields = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden("__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden("__EVENTVALIDATION"),
            };
            foreach (KeyValuePair<string, string> value in values)
            {
                fields[Name(value.Key)] = value.Value;
            }
            return PostFieldsAsync(fields);
        }

        public Task ClickAsync(string button, IDictionary<string, string> values = null)
        {
            var all = new Dictionary<string, string>(values ?? new Dictionary<string, string>());
            string image = Name(button + "$ImageButton");
            var fields = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden("__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden("__EVENTVALIDATION"),
                [image + ".x"] = "5",
                [image + ".y"] = "5",
            };
            foreach (KeyValuePair<string, string> value in all)
            {
                fields[Name(value.Key)] = value.Value;
            }
            return PostFieldsAsync(fields);
        }

        private async Task PostFieldsAsync(Dictionary<string, string> fields)
        {
            // Encoded by WebUtility: once other tests have filled the data root, the view state outgrows
            // what FormUrlEncodedContent encodes under Mono.
            string body = string.Join("&", fields.Select(field => WebUtility.UrlEncode(field.Key) + "=" + WebUtility.UrlEncode(field.Value)));
            await SetAsync(await _client.PostAsync(_url, new StringContent(body, Encoding.UTF8, "application/x-www-form-urlencoded")));
        }

        private async Task SetAsync(HttpResponseMessage response)
        {
            Response = response;
            Body = await response.Content.ReadAsStringAsync();
            if (Body.Contains("__VIEWSTATE"))
            {
                Page = Body;
            }
        }

        private string Hidden(string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(Page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
