using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// A map's new element on the Config master: its save is sent once, so the device is created once and its
    /// configuration page follows.
    /// </summary>
    [Collection("Site")]
    public class CreateNewElementScriptTests
    {
        private readonly SiteFixture _site;

        public CreateNewElementScriptTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheConfigMasterLoadsTheScriptThatSendsASaveOnce()
        {
            HttpClient client = _site.NewClient();
            client.DefaultRequestHeaders.Add("User-Agent", "Mozilla/5.0 (X11; Linux x86_64) AppleWebKit/537.36 (KHTML, like Gecko) Chrome/120.0.0.0 Safari/537.36");
            string page = await client.GetStringAsync("Panels/Computer/Map/CreateNewElement.aspx?map=SampleMap&x=40&y=50");

            // Where the page has validators, Mono's image button posts back from its click and submits the form too.
            Assert.Contains("WebForm_DoPostback(&quot;ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ctl00$ButtonSave1$ImageButton", page);
            string src = Regex.Match(page, "src=\"(~/scripts/altavio-ignore-multiple-postbacks\\.js[^\"]*)\"").Groups[1].Value;
            Assert.NotEmpty(src);
            Assert.Contains("args.set_cancel(true)", await client.GetStringAsync("Panels/Computer/Map/" + src));
        }
    }
}
