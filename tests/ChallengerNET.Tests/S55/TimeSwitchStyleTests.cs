using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.S55
{
    /// <summary>
    /// The time-switch list's style sheet (issue 55): the list links it and the site serves it with its entries' rules.
    /// </summary>
    [Collection("Site")]
    public class TimeSwitchStyleTests
    {
        private readonly SiteFixture _site;

        public TimeSwitchStyleTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheListsStyleSheetIsServed()
        {
            HttpClient client = _site.NewClient();
            string list = await client.GetStringAsync("Panels/Computer/Assistants/TimeSwitch/TimeSwitch.aspx");
            string href = Regex.Match(list, "href=\"/Visi2/(css/timeswitch/[^\"]+)\"").Groups[1].Value;

            HttpResponseMessage sheet = await client.GetAsync(href);

            Assert.Equal(HttpStatusCode.OK, sheet.StatusCode);
            Assert.Contains(".timeswitch-entry .icon {", await sheet.Content.ReadAsStringAsync());
        }
    }
}
