using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The item's configuration page (189) with the position tab (178) in the served site.</summary>
    [Collection("Site")]
    public class ConfigItemTests
    {
        private const string Node = "Sensors/Items/Car keys";
        private const string Url = "Panels/Computer/Assistants/SetItem/ConfigItem.aspx?entryname=Car+keys";
        private readonly SiteFixture _site;

        public ConfigItemTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheItemsNode()
        {
            _site.WriteProperty(Node, "Description", "Keys");

            await ConfigPage.SaveName(_site, Url, "Car keys");

            Assert.Equal("Car keys", ConfigPage.Read(_site, Node, "Description"));
        }

        [Fact]
        public async Task ThePositionTabListsTheLoggedPositionsNewestFirst()
        {
            _site.WriteProperty(Node, "Description", "Keys");
            _site.WriteProperty(Node, "PositionLog", "01.05.2026 10:00;47.5;8.25;0;-90;7\nno fix\n02.05.2026 11:00;47.6;8.3");

            string page = await Form.Open(_site.NewClient(), Url);

            int newest = page.IndexOf("47.6000,8.3000");
            Assert.True(newest > 0, page);
            Assert.True(page.IndexOf("no fix") > newest);
            Assert.True(page.IndexOf("47.5000,8.2500</span></a> RSSI=-90db SNR=7") > page.IndexOf("no fix"));
        }

        [Fact]
        public async Task AnUploadThatIsNoPictureIsRefused()
        {
            _site.WriteProperty(Node, "Description", "Keys");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, Url);

            HttpResponseMessage response = await Form.Upload(client, Url, page, "ButtonUploadPicture", "PictureUpload", "notes.txt", new byte[] { 1, 2, 3 });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("color:red", await response.Content.ReadAsStringAsync());
            Assert.False(System.IO.File.Exists(System.IO.Path.Combine(_site.DataRoot, Node, "Picture.txt")));
        }
    }
}
