using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.ImportExport
{
    /// <summary>
    /// The CSV export ~/Panels/Computer/Assistants/ImportExport/CSVExport.aspx (034).
    /// </summary>
    [Collection("Site")]
    public class CSVExportTests
    {
        private const string Page = "Panels/Computer/Assistants/ImportExport/CSVExport.aspx?category=Actors&device=Relais";
        private readonly SiteFixture _site;

        public CSVExportTests(SiteFixture site)
        {
            _site = site;
        }

        /// <summary>
        /// Posts the page back as a click on the button named, with the page's hidden fields and
        /// the lists' selected entries, as a browser does.
        /// </summary>
        private static async Task<HttpResponseMessage> Click(HttpClient client, string page, string button)
        {
            var form = new Dictionary<string, string>();
            foreach (Match hidden in Regex.Matches(page, "<input type=\"hidden\" name=\"([^\"]*)\" id=\"[^\"]*\" value=\"([^\"]*)\""))
            {
                form[hidden.Groups[1].Value] = WebUtility.HtmlDecode(hidden.Groups[2].Value);
            }
            foreach (Match select in Regex.Matches(page, "<select[^>]*name=\"([^\"]*)\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match selected = Regex.Match(select.Groups[2].Value, "<option selected=\"selected\" value=\"([^\"]*)\"");
                if (selected.Success)
                {
                    form[select.Groups[1].Value] = WebUtility.HtmlDecode(selected.Groups[1].Value);
                }
            }
            form[Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(button) + ")\"").Groups[1].Value + ".x"] = "5";
            form[Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(button) + ")\"").Groups[1].Value + ".y"] = "5";
            return await client.PostAsync(Page, new FormUrlEncodedContent(form));
        }

        [Fact]
        public async Task TheNodesOfTheDeviceFolderAreDownloadedAsCsv()
        {
            HttpClient client = _site.NewClient();
            string step1 = await client.GetStringAsync(Page);
            string step2 = await (await Click(client, step1, "Button2$ImageButton")).Content.ReadAsStringAsync();
            Assert.Contains("KNX Light", step2);

            HttpResponseMessage download = await Click(client, step2, "ButtonDownloadCSV$ImageButton");
            string csv = await download.Content.ReadAsStringAsync();

            Assert.Equal("text/csv", download.Content.Headers.ContentType.MediaType);
            Assert.StartsWith("[Node-Name]", csv);
            Assert.Contains("\nKNX Light", csv);
            Assert.Contains("\nGarden pump", csv);
        }
    }
}
