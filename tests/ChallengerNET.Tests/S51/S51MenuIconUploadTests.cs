using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.W4e;
using Xunit;

namespace ChallengerNET.Tests.S51
{
    /// <summary>
    /// An info panel's menu icon (issue 51): a picture named with an upper-case extension is stored under the
    /// lower-case name the page reads.
    /// </summary>
    [Collection("Site")]
    public class S51MenuIconUploadTests
    {
        private const string Url = "Panels/Computer/InfoPanel/EditInfoPanel.aspx?panel=S51Icon&back=x";
        private readonly SiteFixture _site;

        public S51MenuIconUploadTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task AnIconNamedPNGIsStoredAsMenuIconPng()
        {
            _site.WriteProperty("Panels/PC_InfoWeb/S51Icon", "Description", "Icon");
            var picture = new MemoryStream();
            using (var bitmap = new Bitmap(20, 10))
            {
                bitmap.Save(picture, ImageFormat.Png);
            }
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, Url);

            HttpResponseMessage response = await Form.Upload(client, Url, page, "ButtonUploadPicture", "PictureUpload", "Icon.PNG", picture.ToArray());

            Assert.True(File.Exists(Path.Combine(_site.DataRoot, "Panels", "PC_InfoWeb", "S51Icon", "MenuIcon.png")));
            Assert.Contains("MenuIcon.png (", await response.Content.ReadAsStringAsync());
        }
    }
}
