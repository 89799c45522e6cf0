using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.SystemSettings
{
    /// <summary>
    /// The system settings ~/Panels/Computer/Assistants/System/SystemConfig.aspx (104).
    /// </summary>
    [Collection("Site")]
    public class SystemConfigTests
    {
        private const string Page = AssistantClient.Assistants + "System/SystemConfig.aspx";
        private readonly SiteFixture _site;

        public SystemConfigTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheOwnerAndThePositionToTheDataRoot()
        {
            var client = new AssistantClient(_site);

            string answer = await client.Click(Page, "ButtonSave$ImageButton",
                new Dictionary<string, string> { ["TextBoxOwner"] = "Anna", ["TextBoxPosLongitude"] = "8.54", ["TextBoxPosLatitude"] = "47.37" });

            Assert.Contains("MainFrame.aspx?Self=Panels_Computer_Assistants_System_SystemConfig.aspx", answer);
            Assert.Equal("Anna", client.Read(string.Empty, "Owner"));
            Assert.Equal("8.54", client.Read(string.Empty, "LocationLong"));
            Assert.Equal("47.37", client.Read(string.Empty, "LocationLat"));
        }

        [Fact]
        public async Task ThePageShowsTheSerialNumberOfNoLicence()
        {
            string page = await new AssistantClient(_site).Get(Page);

            Assert.Contains("<div>0</div>", page);
        }

        [Fact]
        public async Task WithoutTheRightThePageIsRefused()
        {
            _site.WriteProperty("System/Security/UserRights", "unscan", "5");
            try
            {
                HttpResponseMessage response = await _site.NewClient().GetAsync(Page);

                Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
                Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserRights", "unscan");
            }
        }
    }
}
