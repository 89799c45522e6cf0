using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests
{
    /// <summary>
    /// The main page as a browser gets it: sent with the charset its texts are written in, and the
    /// script its load calls (contentChangedInIFrame, setLocale) served from the laid-out site.
    /// </summary>
    [Collection("Site")]
    public class SiteScriptsTests
    {
        private readonly SiteFixture _site;

        public SiteScriptsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheMainPageComesAsUtf8WithTheScriptItCalls()
        {
            HttpClient client = _site.NewClient();
            // The first request of a session reloads the page once (FirstLoad).
            await client.GetAsync("Panels/Computer/Main/Main.aspx");
            HttpResponseMessage page = await client.GetAsync("Panels/Computer/Main/Main.aspx");
            Assert.Equal(HttpStatusCode.OK, page.StatusCode);
            Assert.Equal("utf-8", page.Content.Headers.ContentType.CharSet);
            Assert.Contains("scripts/altavio.js", await page.Content.ReadAsStringAsync());

            HttpResponseMessage script = await client.GetAsync("scripts/altavio.js");
            Assert.Equal(HttpStatusCode.OK, script.StatusCode);
            string text = await script.Content.ReadAsStringAsync();
            Assert.Contains("function contentChangedInIFrame(", text);
            Assert.Contains("function setLocale(", text);
        }
    }
}
