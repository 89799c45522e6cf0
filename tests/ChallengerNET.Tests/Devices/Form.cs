using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>
    /// Posts a page's form back as a browser does: its hidden and text fields, the chosen
    /// (else first) option of each drop-down list, and the image button clicked.
    /// </summary>
    internal static class Form
    {
        public static async Task<string> Open(HttpClient client, string url)
        {
            HttpResponseMessage opened = await client.GetAsync(url);
            string page = await opened.Content.ReadAsStringAsync();
            Assert.True(opened.StatusCode == HttpStatusCode.OK, page);
            return page;
        }

        public static Dictionary<string, string> Fields(string page)
        {
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^>]*type=\"(hidden|text)\"[^>]*>"))
            {
                form[Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            foreach (Match select in Regex.Matches(page, "<select[^>]*name=\"([^\"]*)\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match option = Regex.Match(select.Groups[2].Value, "<option[^>]*selected[^>]*value=\"([^\"]*)\"|<option[^>]*value=\"([^\"]*)\"[^>]*selected");
                if (!option.Success)
                {
                    option = Regex.Match(select.Groups[2].Value, "<option[^>]*value=\"([^\"]*)\"");
                }
                if (option.Success)
                {
                    form[select.Groups[1].Value] = WebUtility.HtmlDecode(option.Groups[1].Value + option.Groups[2].Value);
                }
            }
            return form;
        }

        public static string Name(string page, string endsWith)
        {
            string name = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(endsWith) + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), page);
            return name;
        }

        public static void Click(Dictionary<string, string> form, string imageButton)
        {
            form[imageButton + ".x"] = "5";
            form[imageButton + ".y"] = "5";
        }

        /// <summary>Posts the page's form with <paramref name="bytes"/> chosen in the file box as <paramref name="fileName"/> and its upload button clicked.</summary>
        public static Task<HttpResponseMessage> Upload(HttpClient client, string url, string page, string button, string fileBox, string fileName, byte[] bytes)
        {
            var content = new MultipartFormDataContent();
            foreach (KeyValuePair<string, string> field in Fields(page))
            {
                content.Add(new StringContent(field.Value), field.Key);
            }
            content.Add(new StringContent("x"), Name(page, button));
            content.Add(new ByteArrayContent(bytes), Name(page, fileBox), fileName);
            return client.PostAsync(url, content);
        }

        /// <summary>A blank PNG picture of the given size, to upload.</summary>
        public static byte[] Png(int width, int height)
        {
            var picture = new MemoryStream();
            using (var bitmap = new Bitmap(width, height))
            {
                bitmap.Save(picture, ImageFormat.Png);
            }
            return picture.ToArray();
        }

        public static Task<HttpResponseMessage> Post(HttpClient client, string url, Dictionary<string, string> form)
        {
            // The view state is longer than FormUrlEncodedContent takes under Mono.
            var body = new StringBuilder();
            foreach (KeyValuePair<string, string> field in form)
            {
                body.Append(body.Length == 0 ? "" : "&").Append(WebUtility.UrlEncode(field.Key)).Append('=').Append(WebUtility.UrlEncode(field.Value));
            }
            return client.PostAsync(url, new StringContent(body.ToString(), Encoding.UTF8, "application/x-www-form-urlencoded"));
        }
    }
}
