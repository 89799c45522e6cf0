using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Groups
{
    /// <summary>
    /// The groups assistant (~/Panels/Computer/Assistants/Groups/Groups.aspx) in the served site, which
    /// runs unlicensed: the page, which the free version lacks, refuses; the call its group buttons
    /// make (UpdateGrouEntry) puts a device into groups.
    /// </summary>
    [Collection("Site")]
    public class GroupsTests
    {
        private const string GroupsPage = "Panels/Computer/Assistants/Groups/Groups.aspx";

        private readonly SiteFixture _site;

        public GroupsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheGroupButtonsPutTheDeviceIntoTheGroups()
        {
            string json = "{\"data\":\"{\\\"entry\\\":\\\"SampleDimmer\\\",\\\"groups\\\":\\\"Upstairs,Night\\\",\\\"type\\\":\\\"Dimmer\\\"}\"}";

            HttpResponseMessage response = await _site.NewClient().PostAsync(GroupsPage + "/UpdateGrouEntry", new StringContent(json, Encoding.UTF8, "application/json"));

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("Upstairs;Night;", File.ReadAllText(Path.Combine(_site.DataRoot, "Actors", "Dimmer", "SampleDimmer", "InGroups.txt")).Trim('\uFEFF'));
        }

        [Fact]
        public async Task UnlicensedThePageRefuses()
        {
            HttpClient client = _site.NewClient();
            await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");
            HttpResponseMessage response = await client.GetAsync(GroupsPage);

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            string error = await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true");
            Assert.Contains("System.UnauthorizedAccessException", error);
            Assert.Contains("Group_Show", error);
        }
    }
}
