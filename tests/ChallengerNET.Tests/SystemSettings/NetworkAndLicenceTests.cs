using System.Net;
using System.Net.Http;
using System.Net.NetworkInformation;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.SystemSettings
{
    /// <summary>
    /// The system settings ~/Panels/Computer/Assistants/System/SystemConfig.aspx (104): the network
    /// adapters and the licence check through CPPS (the position is saved in SystemConfigTests).
    /// </summary>
    [Collection("Site")]
    public class NetworkAndLicenceTests
    {
        private const string Page = AssistantClient.Assistants + "System/SystemConfig.aspx";
        private readonly SiteFixture _site;

        public NetworkAndLicenceTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheActiveNetworkAdaptersAreListed()
        {
            string page = await new AssistantClient(_site).Get(Page);

            Assert.DoesNotContain("Fehler: ", page);
            foreach (NetworkInterface adapter in NetworkInterface.GetAllNetworkInterfaces())
            {
                if (adapter.OperationalStatus == OperationalStatus.Up && adapter.NetworkInterfaceType != NetworkInterfaceType.Loopback && adapter.Supports(NetworkInterfaceComponent.IPv4))
                {
                    Assert.Contains("Adapter : " + adapter.Name + "<br />", page);
                }
            }
        }

        [Fact]
        public async Task CheckingTheLicenceLeavesTheSiteUnlicensed()
        {
            string answer = await new AssistantClient(_site).Click(Page, "ButtonCheckLicense$ImageButton");

            Assert.Contains("<div>0</div>", answer);
            // bus addresses are left out of the free version
            HttpResponseMessage response = await _site.NewClient().GetAsync(AssistantClient.Assistants + "Diagnosis/BusAddresses.aspx");
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
        }
    }
}
