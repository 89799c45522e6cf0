using System.IO;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.W4e;
using Xunit;

namespace ChallengerNET.Tests.S51
{
    /// <summary>
    /// EditMap's map upload (issue 51) stores a picture named with a capitalised extension under the lower-case
    /// name its readers look for, so the next upload moves it aside.
    /// </summary>
    [Collection("Site")]
    public class S51EditMapUploadTests
    {
        private const string Url = "Panels/Computer/Map/EditMap.aspx?map=S51Upload";
        private readonly SiteFixture _site;

        public S51EditMapUploadTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ACapitalisedExtensionIsStoredInLowerCaseAndMovedAsideByTheNext()
        {
            _site.WriteProperty("Maps/S51Upload", "Description", "S51 upload");
            HttpClient client = _site.NewClient();

            await Upload(client, "Plan.PNG");
            await Upload(client, "IMG_0042.JPG");

            string map = Path.Combine(_site.DataRoot, "Maps", "S51Upload");
            Assert.True(File.Exists(Path.Combine(map, "map.jpg")));
            Assert.False(File.Exists(Path.Combine(map, "map.PNG")) || File.Exists(Path.Combine(map, "map.JPG")) || File.Exists(Path.Combine(map, "map.png")));
            Assert.Single(Directory.GetFiles(map, "*_map.png"));
        }

        private static async Task Upload(HttpClient client, string fileName)
        {
            string page = await Form.Open(client, Url);
            (await Form.Upload(client, Url, page, "ButtonUploadStockwerkMap", "StockwerkMapUpload", fileName, new byte[] { 1, 2, 3 })).EnsureSuccessStatusCode();
        }
    }
}
