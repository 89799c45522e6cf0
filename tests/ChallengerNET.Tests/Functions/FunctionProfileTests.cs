using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.Functions
{
    /// <summary>
    /// A device's function profile (~/Panels/Computer/Assistants/FunctionProfile/ConfigFunctionProfile.aspx),
    /// opened with ?subpath= as the relay pop-up sends it.
    /// </summary>
    [Collection("Site")]
    public class FunctionProfileTests
    {
        private const string Page = "Panels/Computer/Assistants/FunctionProfile/ConfigFunctionProfile.aspx?subpath=";

        private readonly SiteFixture _site;

        public FunctionProfileTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingTheProfileWritesRoomGroupAndSwitchesIntoTheDevice()
        {
            _site.WriteProperty("Actors/Relais/ProfileLamp", "Description", "Profile lamp");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Page + WebUtility.UrlEncode("/Actors/Relais/ProfileLamp"));

            await page.ClickAsync(page.Field("ConfigTabFunctionProfile$ButtonSave1$ImageButton"), new Dictionary<string, string>
            {
                [page.Field("TextBoxRoom")] = "Kitchen",
                [page.Field("TextBoxGroup")] = "Lights"
            });

            string node = Path.Combine(_site.DataRoot, "Actors", "Relais", "ProfileLamp");
            Assert.Equal("Kitchen", File.ReadAllText(Path.Combine(node, "PosR.txt")));
            Assert.Equal("Lights", File.ReadAllText(Path.Combine(node, "UseProfiles", "Group.txt")));
            Assert.True(File.Exists(Path.Combine(node, "UseProfiles", "AutoOff", "Enabled.txt")));
        }

        [Fact]
        public async Task APathOutsideTheDataRootIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Page + WebUtility.UrlEncode("/../OutsideProfile"));

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
