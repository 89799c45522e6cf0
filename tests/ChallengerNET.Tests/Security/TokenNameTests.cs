using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// A new token's name typed on the identity page reaches the token page's enrollment whole,
    /// with its &amp;, + and #.
    /// </summary>
    [Collection("Site")]
    public class TokenNameTests
    {
        private const string Identity = "Controls/Identity/Identities/Cleo";
        private readonly SiteFixture _site;

        public TokenNameTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheTypedNameReachesTheReadersEnrollCommand()
        {
            _site.WriteProperty(Identity, "Name", "Cleo");
            _site.WriteProperty("Sensors/Reader/Side gate", "Description", "Side gate");
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync("Panels/Computer/Assistants/IdentityManagement/ConfigIdentity.aspx?Identity=" +
                WebUtility.UrlEncode(Path.Combine(_site.DataRoot, Identity)));

            await form.ClickAsync("ButtonNewToken", new Dictionary<string, string> { ["NewTokenName"] = "R&D Key#2 a+b" });
            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            await form.GetAsync(form.Response.Headers.Location.ToString());
            await form.ClickAsync("ButtonStart", new Dictionary<string, string> { ["ReaderDropdown"] = "Side gate" });

            Assert.Matches("^Enroll\\|Cleo\\|TK\\d{9}\\|R&D Key#2 a\\+b\\|$", _site.ReadProperty("Sensors/Reader/Side gate", "Command"));
        }
    }
}
