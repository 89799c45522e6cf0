using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.W4e;
using Xunit;

namespace ChallengerNET.Tests.S51
{
    /// <summary>The item's picture (189's ConfigItem) uploaded with an upper-case extension, as a camera names it.</summary>
    [Collection("Site")]
    public class S51ItemPictureUploadTests
    {
        private const string Node = "Sensors/Items/S51 cup";
        private const string Url = "Panels/Computer/Assistants/SetItem/ConfigItem.aspx?entryname=S51+cup";
        private readonly SiteFixture _site;

        public S51ItemPictureUploadTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task AJpgUploadIsStoredAsPictureJpgAndShown()
        {
            _site.WriteProperty(Node, "Description", "Cup");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, Url);

            HttpResponseMessage response = await Form.Upload(client, Url, page, "ButtonUploadPicture", "PictureUpload", "Cup.JPG", new byte[] { 0xFF, 0xD8, 0xFF, 0xD9 });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Equal(new[] { "Picture.jpg" }, Directory.GetFiles(Path.Combine(_site.DataRoot, Node), "Picture*").Select(Path.GetFileName));
            Assert.Contains("CreateThumbnail.aspx?path=", await Form.Open(client, Url));
        }
    }
}
