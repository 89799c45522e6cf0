using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Interfaces
{
    /// <summary>
    /// The bus interfaces list ~/Panels/Computer/Assistants/Interface/Interfaces.aspx (139).
    /// </summary>
    [Collection("Site")]
    public class InterfacesTests
    {
        private const string Page = AssistantClient.Assistants + "Interface/Interfaces.aspx";
        private readonly SiteFixture _site;

        public InterfacesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheListShowsEveryInterfaceWithItsDescription()
        {
            _site.WriteProperty("Interface/Listed gateway", "Description", "Garden gateway");

            string page = await new AssistantClient(_site).Get(Page);

            Assert.Contains("<td>Listed gateway</td><td>Garden gateway</td>", page);
            Assert.Contains("<td>KNX</td>", page);
        }

        [Fact]
        public async Task TheLogSwitchTurnsTheInterfacesAnalyzerLogOn()
        {
            _site.WriteProperty("Interface/Logger", "Analyzer_LogPossible", "true");
            var client = new AssistantClient(_site);

            await client.Click(Page, "LogOnOffLogger$BoolOnButton");

            Assert.Equal("True", client.Read("Interface/Logger", "Analyzer_LogOn"));
        }

        [Fact]
        public async Task TheEditButtonOpensTheInterfacesConfiguration()
        {
            _site.WriteProperty("Interface/Editable", "Description", "x");

            HttpResponseMessage response = await new AssistantClient(_site).Post(Page, "EditEditable$ImageButton");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.StartsWith("/Visi2/Panels/Computer/Assistants/Interface/ConfigInterface.aspx?interface=Editable&BackAds=", response.Headers.Location.OriginalString);
        }

        [Fact]
        public async Task WithoutTheRightToSeeInterfacesThePageIsRefused()
        {
            _site.WriteProperty("System/Security/UserRights", "Interface_Show", "5");
            try
            {
                HttpResponseMessage response = await _site.NewClient().GetAsync(Page);

                Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
                Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserRights", "Interface_Show");
            }
        }
    }
}
