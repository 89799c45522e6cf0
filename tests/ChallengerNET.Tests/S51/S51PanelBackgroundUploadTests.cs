using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.W4e;
using Xunit;

namespace ChallengerNET.Tests.S51
{
    /// <summary>A panel's background uploaded through ~/Panels/Computer/Panel/SetPanelSettings.aspx.</summary>
    [Collection("Site")]
    public class S51PanelBackgroundUploadTests
    {
        private readonly SiteFixture _site;

        public S51PanelBackgroundUploadTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ABackgroundWithAnUpperCaseExtensionIsStoredUnderTheNameShowPanelReads()
        {
            _site.WriteProperty("Panels/PC_Web/S51 Den", "Description", "Den");
            const string url = "Panels/Computer/Panel/SetPanelSettings.aspx?Panel=S51%20Den";
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, url);
            // Choosing the file clicks the upload button, which must be among the page's full-postback triggers.
            string button = Regex.Match(page, @"getElementById\((?:'|&#39;)([^'&]+)(?:'|&#39;)\)\.click").Groups[1].Value;
            string triggers = Regex.Match(page, @"_updateControls\(\[[^\]]*\], \[[^\]]*\], \[([^\]]*)\]").Groups[1].Value;
            Assert.Contains("'" + button + "'", triggers.Replace('$', '_'));

            HttpResponseMessage response = await Form.Upload(client, url, page, "ButtonUploadFile", "FileUpload", "Back.PNG", new byte[] { 0x89, 0x50, 0x4E, 0x47 });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal(new[] { "background.png" }, Directory.GetFiles(Path.Combine(_site.DataRoot, "Panels", "PC_Web", "S51 Den"), "background*").Select(Path.GetFileName));
            Assert.Contains("background.png", await client.GetStringAsync("Panels/Computer/Panel/ShowPanel.aspx?Panel=S51%20Den"));
        }
    }
}
