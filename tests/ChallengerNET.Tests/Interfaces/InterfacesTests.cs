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
            _site.WriteProperty("Interface/Gateway W11", "Description", "Garden gateway");

            string page = await new AssistantClient(_site).Get(Page);

            Assert.Contains("<td>Gateway W11</td><td>Garden gateway</td>", page);
            Assert.Contains("<td>KNX</td>", page);
        }

        [Fact]
        public async Task TheLogSwitchTurnsTheInterfacesAnalyzerLogOn()
        {
            _site.WriteProperty("Interface/Logger W11", "Analyzer_LogPossible", "true");
            var client = new AssistantClient(_site);

            await client.Click(Page, "LogOnOffLogger W11$BoolOnButton");

            Assert.Equal("True", client.Read("Interface/Logger W11", "Analyzer_LogOn"));
        }

        [Fact]
        public async Task TheEditButtonOpensTheInterfacesConfiguration()
        {
            _site.WriteProperty("Interface/Edit W11", "Description", "x");

            HttpResponseMessage response = await new AssistantClient(_site).Post(Page, "EditEdit W11$ImageButton");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.StartsWith("/Visi2/Panels/Computer/Assistants/Interface/ConfigInterface.aspx?interface=Edit+W11&BackAds=", response.Headers.Location.OriginalString);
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
