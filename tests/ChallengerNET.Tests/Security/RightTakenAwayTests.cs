using System.IO;
using System.Net;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// A right taken away from a level on ConfigUserLevels.aspx keeps that level out of a page that
    /// checks the right with SecurityHelper.CheckRight.
    /// </summary>
    [Collection("Site")]
    public class RightTakenAwayTests
    {
        private const string UserLevels = "Panels/Computer/Assistants/Security/ConfigUserLevels.aspx";
        private readonly SiteFixture _site;

        public RightTakenAwayTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ARightRaisedAboveTheTerminalsLevelClosesThePageThatChecksIt()
        {
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync(UserLevels + "?MMIName=Rights");
            string row = Regex.Match(form.Body, "id=\"([^\"]*)_ConfigRow_TdTitle\"><span[^>]*>Security_Edit_UserRights</span>").Groups[1].Value;
            Assert.NotEqual(string.Empty, row);

            try
            {
                // The terminal has level 0; the page itself checks Security_Edit_UserRights.
                await form.ClickAsync(row.Replace('_', '$') + "$ConfigRow$ctl00$SecurityLevelControl$ButtonLevel3");
                Assert.Equal("3", File.ReadAllText(Path.Combine(_site.DataRoot, "System", "Security", "UserRights", "Security_Edit_UserRights.txt")).TrimStart('\uFEFF'));

                await form.GetAsync(UserLevels + "?MMIName=Rights");
                Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
                Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", form.Response.Headers.Location.ToString());
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserRights", "Security_Edit_UserRights");
            }
        }
    }
}
