using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Interfaces
{
    /// <summary>
    /// The bus address diagnosis ~/Panels/Computer/Assistants/Diagnosis/BusAddresses.aspx (121, 038, 013).
    /// </summary>
    [Collection("Site")]
    public class BusAddressesTests
    {
        private readonly SiteFixture _site;

        public BusAddressesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheFreeVersionRefusesTheBusAddressDiagnosis()
        {
            // Bus addresses are left out of the free version (CPPS answers unlicensed here).
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Assistants/Diagnosis/BusAddresses.aspx");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
