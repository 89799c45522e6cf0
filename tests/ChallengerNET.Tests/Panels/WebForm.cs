using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;

namespace ChallengerNET.Tests.Panels
{
    /// <summary>
    /// A served page posted back as a browser does: its hidden, text and checked fields, the values a
    /// test sets, and a click on one of its image buttons (or an __EVENTTARGET). The form is sent
    /// encoded by WebUtility (FormUrlEncodedContent refuses long view states under Mono).
    /// </summary>
    internal sealed class WebForm
    {
        private readonly HttpClient _client;
        private readonly string _url;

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
            form.Response = await client.GetAsync(url);
            form.Body = await form.Response.Content.ReadAsStringAsync();
            return form;
        }

        /// <summary>The name of the first field whose name ends with the given text.</summary>
        public string Field(string end)
        {
            return Regex.Match(Body, "name=\"([^\"]*" + Regex.Escape(end) + ")\"").Groups[1].Value;
        }

        /// <summary>Posts the form; an image button is named with its ".x"/".y" added, any other field as given.</summary>
        public async Task PostAsync(IDictionary<string, string> values, string imageButton = null)
        {
            var fields = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(Body, "<input[^>]*type=\"(hidden|text|checkbox)\"[^>]*>"))
            {
                if (input.Groups[1].Value == "checkbox" && !input.Value.Contains("checked=\"checked\""))
                {
                    continue;
                }
                Match value = Regex.Match(input.Value, "value=\"([^\"]*)\"");
                fields[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = value.Success ? WebUtility.HtmlDecode(value.Groups[1].Value) : (input.Groups[1].Value == "checkbox" ? "on" : "");
            }
            foreach (Match select in Regex.Matches(Body, "<select[^>]*name=\"([^\"]*)\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match selected = Regex.Match(select.Groups[2].Value, "<option selected=\"selected\" value=\"([^\"]*)\"");
                Match first = Regex.Match(select.Groups[2].Value, "<option[^>]*value=\"([^\"]*)\"");
                fields[select.Groups[1].Value] = WebUtility.HtmlDecode(selected.Success ? selected.Groups[1].Value : first.Groups[1].Value);
            }
            if (imageButton != null)
            {
                fields[imageButton + ".x"] = "5";
                fields[imageButton + ".y"] = "5";
            }
            foreach (KeyValuePair<string, string> value in values)
            {
                if (value.Value == null)
                {
                    fields.Remove(value.Key);
                }
                else
                {
                    fields[value.Key] = value.Value;
                }
            }
            var body = new StringBuilder();
            foreach (KeyValuePair<string, string> field in fields)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            Response = await _client.PostAsync(_url, new StringContent(body.ToString(), Encoding.UTF8, "application/x-www-form-urlencoded"));
            Body = await Response.Content.ReadAsStringAsync();
        }
    }
}
