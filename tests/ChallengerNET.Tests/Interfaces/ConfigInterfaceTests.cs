using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Devices;
using Xunit;

namespace ChallengerNET.Tests.Interfaces
{
    /// <summary>
    /// The bus interface configuration ~/Panels/Computer/Assistants/Interface/ConfigInterface.aspx (139)
    /// with its KNX connection row (178).
    /// </summary>
    [Collection("Site")]
    public class ConfigInterfaceTests
    {
        private const string Page = "Panels/Computer/Assistants/Interface/ConfigInterface.aspx?interface=";
        private readonly SiteFixture _site;

        public ConfigInterfaceTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingAKnxInterfaceKeepsItsConnectionAndWritesTheNewName()
        {
            _site.WriteProperty("Interface/KNX router", "Type", "KNX.Falcon");
            _site.WriteProperty("Interface/KNX router", "ConnectionGID", "13bec8e3-969d-4604-83f4-5ebf418e54f6");
            _site.WriteProperty("Interface/KNX router", "ConnectionParameter", "Name='Router';IpAddr='127.0.0.1';Port='3671'");

            await ConfigPage.SaveName(_site, Page + "KNX+router", "Garage gateway");

            Assert.Equal("Garage gateway", ConfigPage.Read(_site, "Interface/KNX router", "Description"));
            Assert.Equal("13bec8e3-969d-4604-83f4-5ebf418e54f6", ConfigPage.Read(_site, "Interface/KNX router", "ConnectionGID"));
            Assert.Contains("IpAddr='127.0.0.1'", ConfigPage.Read(_site, "Interface/KNX router", "ConnectionParameter"));
        }

        [Fact]
        public async Task AnInterfaceNameLeavingTheInterfaceFolderIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Page + "..%2FSystem");

            Assert.NotEqual(HttpStatusCode.OK, response.StatusCode);
        }
    }
}
