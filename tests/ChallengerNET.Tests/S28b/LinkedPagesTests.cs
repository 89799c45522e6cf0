using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.S28b
{
    /// <summary>
    /// Pop-ups a configuration page's button opens (showPopUp in the answer to the click) answer themselves.
    /// </summary>
    [Collection("Site")]
    public class LinkedPagesTests
    {
        private readonly SiteFixture _site;

        public LinkedPagesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheShuttersTypeButtonOpensThePopUpThatChangesTheType()
        {
            _site.WriteProperty("Actors/Shutter/S28b blind", "ShutterType", "Shutter");
            HttpClient client = _site.NewClient();
            W6.WebForm config = await W6.WebForm.OpenAsync(client, "Panels/Computer/Assistants/SetStoren/ConfigShutter.aspx?entryname=S28b+blind");
            await config.ClickAsync(config.Field("ButtonChangeShutterType$ImageButton"));
            Match link = Regex.Match(config.Html, "showPopUp\\('([^']*)'");
            Assert.True(link.Success, config.Html);

            W6.WebForm popUp = await W6.WebForm.OpenAsync(client, link.Groups[1].Value);
            string list = popUp.Field("ListBoxShutterType");
            await popUp.ClickAsync(popUp.Field("ButtonChange$ImageButton"), new Dictionary<string, string> { [list] = "RollerBlind" });

            Assert.Equal(HttpStatusCode.OK, popUp.Response.StatusCode);
            Assert.Contains("parent.hidePopUp();", popUp.Html);
            Assert.Equal("RollerBlind", W4c.ConfigPage.Read(_site, "Actors/Shutter/S28b blind", "ShutterType"));
        }
    }
}
