using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.Documentation
{
    /// <summary>
    /// The manuals ~/Panels/Computer/Assistants/Documentation/Documentation.aspx (133): documentation is
    /// left out of the free version, and CPPS answers unlicensed here.
    /// </summary>
    [Collection("Site")]
    public class DocumentationTests
    {
        private readonly SiteFixture _site;

        public DocumentationTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheFreeVersionRefusesTheManuals()
        {
            HttpClient client = _site.NewClient();
            HttpResponseMessage response = await client.GetAsync(AssistantClient.Assistants + "Documentation/Documentation.aspx");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Contains("System_Documentation", await client.GetStringAsync("Errors/GeneralError.aspx?redirected=true"));
            Assert.False(System.IO.Directory.Exists(System.IO.Path.Combine(_site.DataRoot, "Documentation", "Manuals")));
        }
    }
}
