using System.IO;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.W4e;
using Xunit;

namespace ChallengerNET.Tests.S56
{
    /// <summary>
    /// EditMap's overview upload while an overview map is in place (issue 56): the answer shows the new overview and
    /// the map's area on it as the first render writes them.
    /// </summary>
    [Collection("Site")]
    public class OverviewUploadTests
    {
        private const string EditMap = "Panels/Computer/Map/EditMap.aspx?map=S56Upload";
        private readonly SiteFixture _site;

        public OverviewUploadTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task AnOverviewUploadedOverAnotherIsShownAtOnceWithTheMapsArea()
        {
            _site.WriteProperty("Maps/S56Upload", "Description", "S56 upload");
            HttpClient client = _site.NewClient();
            await Upload(client, "Overview.png", 40, 25);
            File.AppendAllText(Path.Combine(_site.DataRoot, "Maps", "_Overview", "Areas.txt"), "\r\nS56Upload;5;6;7;8\r\n");

            string answer = await (await Upload(client, "overview2.png", 30, 20)).Content.ReadAsStringAsync();

            Assert.Contains("map.png (200%", answer);
            Assert.Contains("30 x 20)", answer);
            string area = Regex.Match(answer, "id=\"DivArea\"[^>]*style=\"([^\"]*)\"").Groups[1].Value;
            Assert.EndsWith("left:10px;top:12px;width:14px;height:16px;", area);
            Assert.Single(Regex.Matches(area, "left:"));
        }

        private static async Task<HttpResponseMessage> Upload(HttpClient client, string fileName, int width, int height)
        {
            string page = await Form.Open(client, EditMap);
            HttpResponseMessage response = await Form.Upload(client, EditMap, page, "ButtonUploadOverviewMap", "OverviewMapUpload", fileName, Form.Png(width, height));
            response.EnsureSuccessStatusCode();
            return response;
        }
    }
}
