using System.IO;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.Cloud
{
    /// <summary>
    /// Sharing devices with a voice assistant: ~/Panels/Computer/Assistants/Sharing/Sharing.aspx (006)
    /// with its SharingApiControl (136) rows (039, 011) and its page method UpdateSharingEntry, which
    /// keeps the choice in Controls/Sharing/&lt;api&gt;.
    /// </summary>
    [Collection("Site")]
    public class SharingTests
    {
        private const string Page = AssistantClient.Assistants + "Sharing/Sharing.aspx";
        private readonly SiteFixture _site;

        public SharingTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ThePageListsTheRelaysToShare()
        {
            _site.WriteProperty("Actors/Relais/Terrace relay", "Description", "Terrace lights");

            string page = await new AssistantClient(_site).Get(Page);

            Assert.Contains("Terrace lights", page);
        }

        [Fact]
        public async Task SharingARelayWithAlexaIsKept()
        {
            _site.WriteProperty("Actors/Relais/Porch relay", "Description", "Porch");

            string answer = await Update("r", "Porch relay");

            Assert.Equal("{\"d\":true}", answer);
            Assert.Contains("Porch relay;True;", File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "Sharing", "Alexa.txt")));
        }

        [Fact]
        public async Task AnUnknownKindOfElementIsNotShared()
        {
            string answer = await Update("x", "Porch relay");

            Assert.Equal("{\"d\":false}", answer);
        }

        private async Task<string> Update(string type, string name)
        {
            string data = "{\\\"api\\\":\\\"Alexa\\\",\\\"type\\\":\\\"" + type + "\\\",\\\"name\\\":\\\"" + name + "\\\",\\\"value\\\":\\\"true\\\"}";
            HttpResponseMessage response = await _site.NewClient().PostAsync(Page + "/UpdateSharingEntry",
                new StringContent("{\"data\":\"" + data + "\"}", Encoding.UTF8, "application/json"));
            return await response.Content.ReadAsStringAsync();
        }
    }
}
