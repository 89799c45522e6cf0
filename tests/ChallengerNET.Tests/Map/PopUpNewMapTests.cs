using System.Collections.Generic;
using System.IO;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The new-map pop-up ~/Panels/Computer/Map/PopUpNewMap.aspx in the served site: a map saved under a new
    /// name lands in the data root's Maps; a name that is taken is refused.
    /// </summary>
    [Collection("Site")]
    public class PopUpNewMapTests
    {
        private const string Page = "Panels/Computer/Map/PopUpNewMap.aspx";

        private readonly SiteFixture _site;

        public PopUpNewMapTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ANewMapLandsInTheDataRoot()
        {
            string page = await Save("Cellar", "Cellar floor");

            Assert.Contains("top.location.href", page);
            string map = Path.Combine(_site.DataRoot, "Maps", "Cellar");
            Assert.Equal("Cellar floor", File.ReadAllText(Path.Combine(map, "Description.txt")).Trim('\uFEFF'));
            Assert.Equal("Simple", File.ReadAllText(Path.Combine(map, "ViewMode.txt")).Trim('\uFEFF'));
        }

        [Fact]
        public async Task AMapNameThatIsTakenIsRefused()
        {
            string description = Path.Combine(_site.DataRoot, "Maps", "SampleMap", "Description.txt");
            string before = File.ReadAllText(description);

            string page = await Save("SampleMap", "Another");

            Assert.Contains("<span id=\"ctl00_content_cusCustom\" style=\"color:Red;\">", page);
            Assert.DoesNotContain("top.location.href", page);
            Assert.Equal(before, File.ReadAllText(description));
        }

        private async Task<string> Save(string name, string description)
        {
            HttpClient client = _site.NewClient();
            string form = await client.GetStringAsync(Page);
            var fields = new Dictionary<string, string>
            {
                ["ctl00$content$TextBoxMapName"] = name,
                ["ctl00$content$TextBoxDescription"] = description,
                ["ctl00$content$ButtonSave$ImageButton.x"] = "5",
                ["ctl00$content$ButtonSave$ImageButton.y"] = "5",
                ["__VIEWSTATE"] = Hidden(form, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(form, "__EVENTVALIDATION"),
            };
            HttpResponseMessage response = await client.PostAsync(Page, new FormUrlEncodedContent(fields));
            response.EnsureSuccessStatusCode();
            return await response.Content.ReadAsStringAsync();
        }

        private static string Hidden(string page, string id)
        {
            return Regex.Match(page, "id=\"" + id + "\" value=\"([^\"]*)\"").Groups[1].Value;
        }
    }
}
