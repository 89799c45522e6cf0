using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.Cloud
{
    /// <summary>
    /// The cloud devices ~/Panels/Computer/Assistants/Devices/{Devices, ConfigDevice}.aspx (146).
    /// </summary>
    [Collection("Site")]
    public class DevicesTests
    {
        private const string Page = AssistantClient.Assistants + "Devices/Devices.aspx";
        private readonly SiteFixture _site;

        public DevicesTests(SiteFixture site)
        {
            _site = site;
        }

        private void WriteDevice(string name, string deviceId)
        {
            _site.WriteProperty("Controls/Devices/" + name, "ProductId", "Plug");
            _site.WriteProperty("Controls/Devices/" + name, "DeviceId", deviceId);
            _site.WriteProperty("Controls/Devices/" + name, "Description", name + " description");
        }

        [Fact]
        public async Task TheListShowsEachCloudDeviceByProductAndId()
        {
            WriteDevice("Kitchen plug", "0012349f3a");

            string page = await new AssistantClient(_site).Get(Page);

            Assert.Contains("<td>Plug 9f3a</td><td>Kitchen plug description</td><td>---</td>", page);
        }

        [Fact]
        public async Task TheLogSwitchTurnsTheDevicesAnalyzerLogOn()
        {
            WriteDevice("Logged plug", "77");
            _site.WriteProperty("Controls/Devices/Logged plug", "Analyzer_LogPossible", "true");
            var client = new AssistantClient(_site);

            await client.Click(Page, "BoolOnButton");

            Assert.Equal("True", client.Read("Controls/Devices/Logged plug", "Analyzer_LogOn"));
        }

        [Fact]
        public async Task TheConfigurationNamesTheDevice()
        {
            WriteDevice("Hall plug", "abcd");

            string page = await new AssistantClient(_site).Get(AssistantClient.Assistants + "Devices/ConfigDevice.aspx?device=Hall+plug");

            Assert.Contains("Plug abcd", page);
        }

        [Fact]
        public async Task WithoutTheRightToSeeDevicesThePageIsRefused()
        {
            _site.WriteProperty("System/Security/UserRights", "Device_Show", "5");
            try
            {
                HttpResponseMessage response = await _site.NewClient().GetAsync(Page);

                Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
                Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserRights", "Device_Show");
            }
        }
    }
}
