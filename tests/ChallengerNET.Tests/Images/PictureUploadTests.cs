using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Devices;
using Xunit;

namespace ChallengerNET.Tests.Images
{
    /// <summary>
    /// Pictures uploaded with an upper-case extension, as a camera names them: each page stores the picture
    /// under the lower-case name its readers look for.
    /// </summary>
    [Collection("Site")]
    public class PictureUploadTests
    {
        private const string EditMap = "Panels/Computer/Map/EditMap.aspx?map=Terrace";
        private readonly SiteFixture _site;

        public PictureUploadTests(SiteFixture site)
        {
            _site = site;
        }

        /// <summary>EditMap's map upload: the next upload moves the stored picture aside.</summary>
        [Fact]
        public async Task AMapWithACapitalisedExtensionIsStoredInLowerCaseAndMovedAsideByTheNext()
        {
            _site.WriteProperty("Maps/Terrace", "Description", "Terrace map");
            HttpClient client = _site.NewClient();

            await UploadMap(client, "Plan.PNG");
            await UploadMap(client, "IMG_0042.JPG");

            string map = Path.Combine(_site.DataRoot, "Maps", "Terrace");
            Assert.True(File.Exists(Path.Combine(map, "map.jpg")));
            Assert.False(File.Exists(Path.Combine(map, "map.PNG")) || File.Exists(Path.Combine(map, "map.JPG")) || File.Exists(Path.Combine(map, "map.png")));
            Assert.Single(Directory.GetFiles(map, "*_map.png"));
        }

        /// <summary>A panel's background through ~/Panels/Computer/Panel/SetPanelSettings.aspx.</summary>
        [Fact]
        public async Task ABackgroundWithAnUpperCaseExtensionIsStoredUnderTheNameShowPanelReads()
        {
            _site.WriteProperty("Panels/PC_Web/Den", "Description", "Den");
            const string url = "Panels/Computer/Panel/SetPanelSettings.aspx?Panel=Den";
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, url);
            // Choosing the file clicks the upload button, which must be among the page's full-postback triggers.
            string button = Regex.Match(page, @"getElementById\((?:'|&#39;)([^'&]+)(?:'|&#39;)\)\.click").Groups[1].Value;
            string triggers = Regex.Match(page, @"_updateControls\(\[[^\]]*\], \[[^\]]*\], \[([^\]]*)\]").Groups[1].Value;
            Assert.Contains("'" + button + "'", triggers.Replace('$', '_'));

            HttpResponseMessage response = await Form.Upload(client, url, page, "ButtonUploadFile", "FileUpload", "Back.PNG", new byte[] { 0x89, 0x50, 0x4E, 0x47 });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal(new[] { "background.png" }, Directory.GetFiles(Path.Combine(_site.DataRoot, "Panels", "PC_Web", "Den"), "background*").Select(Path.GetFileName));
            Assert.Contains("background.png", await client.GetStringAsync("Panels/Computer/Panel/ShowPanel.aspx?Panel=Den"));
        }

        /// <summary>An item's picture through 189's ConfigItem.</summary>
        [Fact]
        public async Task AnItemsJpgIsStoredAsPictureJpgAndShown()
        {
            const string node = "Sensors/Items/Cup";
            const string url = "Panels/Computer/Assistants/SetItem/ConfigItem.aspx?entryname=Cup";
            _site.WriteProperty(node, "Description", "Cup");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, url);

            HttpResponseMessage response = await Form.Upload(client, url, page, "ButtonUploadPicture", "PictureUpload", "Cup.JPG", new byte[] { 0xFF, 0xD8, 0xFF, 0xD9 });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Equal(new[] { "Picture.jpg" }, Directory.GetFiles(Path.Combine(_site.DataRoot, node), "Picture*").Select(Path.GetFileName));
            Assert.Contains("CreateThumbnail.aspx?path=", await Form.Open(client, url));
        }

        /// <summary>An info panel's menu icon through EditInfoPanel.</summary>
        [Fact]
        public async Task AnIconNamedPNGIsStoredAsMenuIconPng()
        {
            const string url = "Panels/Computer/InfoPanel/EditInfoPanel.aspx?panel=IconPanel&back=x";
            _site.WriteProperty("Panels/PC_InfoWeb/IconPanel", "Description", "Icon");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, url);

            HttpResponseMessage response = await Form.Upload(client, url, page, "ButtonUploadPicture", "PictureUpload", "Icon.PNG", Form.Png(20, 10));

            Assert.True(File.Exists(Path.Combine(_site.DataRoot, "Panels", "PC_InfoWeb", "IconPanel", "MenuIcon.png")));
            Assert.Contains("MenuIcon.png (", await response.Content.ReadAsStringAsync());
        }

        private static async Task UploadMap(HttpClient client, string fileName)
        {
            string page = await Form.Open(client, EditMap);
            (await Form.Upload(client, EditMap, page, "ButtonUploadStockwerkMap", "StockwerkMapUpload", fileName, new byte[] { 1, 2, 3 })).EnsureSuccessStatusCode();
        }
    }
}
