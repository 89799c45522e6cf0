using System.IO;
using System.Net;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// ~/Panels/Computer/Assistants/Security/ConfigUserLevels.aspx: a level button clicked on a
    /// right's row stores that level under System/Security/UserRights.
    /// </summary>
    [Collection("Site")]
    public class ConfigUserLevelsTests
    {
        private readonly SiteFixture _site;

        public ConfigUserLevelsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task LevelButtonOnARowStoresTheRightsLevel()
        {
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync("Panels/Computer/Assistants/Security/ConfigUserLevels.aspx");
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            string row = Regex.Match(form.Body, "id=\"([^\"]*)_ConfigRow_TdTitle\"><span[^>]*>TopLevel_Dashboard</span>").Groups[1].Value;
            Assert.NotEqual(string.Empty, row);

            try
            {
                await form.ClickAsync(row.Replace('_', '$') + "$ConfigRow$ctl00$SecurityLevelControl$ButtonLevel3");

                Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
                string file = Path.Combine(_site.DataRoot, "System", "Security", "UserRights", "TopLevel_Dashboard.txt");
                Assert.Equal("3", File.ReadAllText(file).TrimStart('\uFEFF'));
            }
            finally
            {
                // The site is shared by the tests: the level set here would close the dashboard to them.
                _site.DeleteProperty("System/Security/UserRights", "TopLevel_Dashboard");
            }
        }
    }
}
