using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.W6g
{
    /// <summary>
    /// The function wizard (~/Panels/Computer/FunctionWizards/NewAssistant.aspx), the configuration
    /// page "Script", which the free version does not have.
    /// </summary>
    [Collection("Site")]
    public class FunctionWizardTests
    {
        private readonly SiteFixture _site;

        public FunctionWizardTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheWizardIsClosedInTheFreeVersion()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/FunctionWizards/NewAssistant.aspx?TargetId=Prg&TargetType=");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
