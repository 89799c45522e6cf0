using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Site
{
    /// <summary>
    /// Pages whose scripts the browser needs: the camera picture's refresh and the CSV import's question.
    /// </summary>
    [Collection("Site")]
    public class ClientScriptPagesTests
    {
        private readonly SiteFixture _site;

        public ClientScriptPagesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheCameraWindowDefinesThePictureRefreshItsCodeBehindStartsAndLoadsJQueryForIt()
        {
            _site.WriteProperty("Sensors/Cameras/Gate", "IsCamOn", "True");

            string page = await _site.NewClient().GetStringAsync("Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx?cam=Gate");

            string started = Regex.Match(page, @"(UpdatePicture\w+)\(\);").Groups[1].Value;
            Assert.NotEmpty(started);
            Assert.Contains("function " + started + "()", page);
            Assert.Contains("scripts/jquery/jquery-2.1.4.min.js", page);
        }

        [Fact]
        public async Task TheCsvImportLoadsTheScriptOfItsImportQuestion()
        {
            string page = await _site.NewClient().GetStringAsync("Panels/Computer/Assistants/ImportExport/CSVImport.aspx?category=Actors&device=Relais");

            Assert.Contains("scripts/altavio.js", page);
        }
    }
}
