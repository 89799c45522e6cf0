using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Site
{
    /// <summary>
    /// A link of the shell that names a page in another case than its file (dashboard.aspx for Dashboard.aspx) opens
    /// the page. On a site of its own: once a page has been compiled, Mono finds it in any case, so the link must be
    /// the first to ask for it.
    /// </summary>
    public class CaseTests : IClassFixture<SiteFixture>
    {
        private readonly SiteFixture _site;

        public CaseTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheShellsDashboardLinkOpensTheDashboard()
        {
            HttpClient client = _site.NewClient();
            // The shell's first answer sends the browser back to it with its cookies set.
            HttpResponseMessage opened = await client.GetAsync("Panels/Computer/Main/Main.aspx");
            if (opened.StatusCode == HttpStatusCode.Redirect)
            {
                opened = await client.GetAsync(opened.Headers.Location);
            }
            string shell = await opened.Content.ReadAsStringAsync();
            string link = Regex.Match(shell, "/Visi2/(Panels/Computer/Dashboard/dashboard\\.aspx[^\"']*)").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(link), shell);

            HttpResponseMessage response = await client.GetAsync(WebUtility.HtmlDecode(link));

            string page = await response.Content.ReadAsStringAsync();
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("id=\"HouseAttendSymbol\"", page);
            // Its form posts back to the page, beside the address the browser shows.
            Assert.Contains("action=\"Dashboard.aspx?Standalone=false\"", page);
        }
    }
}
