using System.Net;
using System.Net.Http;
using System.Net.NetworkInformation;
using System.Threading.Tasks;
using ChallengerNET.Tests.W11;
using Xunit;

namespace ChallengerNET.Tests.W11f
{
    /// <summary>
    /// The system settings ~/Panels/Computer/Assistants/System/SystemConfig.aspx (104): the network
    /// adapters and the licence check through CPPS (the position is saved in W11's tests).
    /// </summary>
    [Collection("Site")]
    public class SystemConfigTests
    {
        private const string Page = W11Client.Assistants + "System/SystemConfig.aspx";
        private readonly SiteFixture _site;

        public SystemConfigTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheActiveNetworkAdaptersAreListed()
        {
            string page = await new W11Client(_site).Get(Page);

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
            string answer = await new W11Client(_site).Click(Page, "ButtonCheckLicense$ImageButton");

            Assert.Contains("<div>0</div>", answer);
            // bus addresses are left out of the free version
            HttpResponseMessage response = await _site.NewClient().GetAsync(W11Client.Assistants + "Diagnosis/BusAddresses.aspx");
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
        }
    }
}
