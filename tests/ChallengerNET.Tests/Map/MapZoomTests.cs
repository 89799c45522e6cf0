using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The floor plan ~/Panels/Computer/Map/ShowMap.aspx zoomed to the view area that the map's script sends to
    /// AjaxUpdate.aspx/SetViewArea: its picture is the map's map.png, else its map.jpg (as EditMap writes them),
    /// and it is drawn as wide as the view area (less 30) takes it from the map's left offset (53) on.
    /// </summary>
    [Collection("Site")]
    public class MapZoomTests
    {
        private const string ViewParameter = "Sensors/MMIs/_default/ViewParameter";
        private readonly SiteFixture _site;

        public MapZoomTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheMapsPngElseItsJpgIsZoomedToTheViewArea()
        {
            string map = Path.Combine(_site.DataRoot, "Maps", "SampleMap");
            _site.WriteProperty(ViewParameter, "MapZoomEnabledSampleMap", "True");
            try
            {
                HttpClient client = _site.NewClient();
                HttpResponseMessage answer = await client.PostAsync("Panels/Computer/Map/AjaxUpdate.aspx/SetViewArea",
                    new StringContent("{\"size\":\"1000;800\"}", Encoding.UTF8, "application/json"));
                answer.EnsureSuccessStatusCode();

                Save(Path.Combine(map, "map.jpg"), 400, 200, ImageFormat.Jpeg);
                Assert.Contains("width:856px;", await MapStyle(client));

                Save(Path.Combine(map, "map.png"), 800, 400, ImageFormat.Png);
                Assert.Contains("width:909px;", await MapStyle(client));
            }
            finally
            {
                File.Delete(Path.Combine(map, "map.jpg"));
                File.Delete(Path.Combine(map, "map.png"));
                _site.DeleteProperty(ViewParameter, "MapZoomEnabledSampleMap");
            }
        }

        private static void Save(string path, int width, int height, ImageFormat format)
        {
            using (var picture = new Bitmap(width, height))
            {
                picture.Save(path, format);
            }
        }

        private static async Task<string> MapStyle(HttpClient client)
        {
            string page = await client.GetStringAsync("Panels/Computer/Map/ShowMap.aspx?Map=SampleMap");
            Match map = Regex.Match(page, "<img[^>]*id=\"imageMap\"[^>]*>");
            Assert.True(map.Success, page);
            return map.Value;
        }
    }
}
