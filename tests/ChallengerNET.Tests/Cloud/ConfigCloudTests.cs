using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.Cloud
{
    /// <summary>
    /// The cloud settings ~/Panels/Computer/Assistants/Cloud/ConfigCloud.aspx (159): cloud is left out
    /// of the free version, and CPPS answers unlicensed here.
    /// </summary>
    [Collection("Site")]
    public class ConfigCloudTests
    {
        private readonly SiteFixture _site;

        public ConfigCloudTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheFreeVersionRefusesTheCloudSettings()
        {
            HttpClient client = _site.NewClient();
            HttpResponseMessage response = await client.GetAsync(AssistantClient.Assistants + "Cloud/ConfigCloud.aspx?BackAds=Interfaces.aspx");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            // the error page tells the refused right: the page compiled and stopped at its check
            Assert.Contains("System_Cloud", await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true"));
        }
    }
}
