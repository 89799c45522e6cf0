using System.Collections.Generic;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.Site
{
    /// <summary>
    /// A row's update panel nested in a configuration tab's panel: the answer to the browser's
    /// asynchronous postback sends what the row drew though the tab's panel is not sent, and names no panel the
    /// page has no element for.
    /// </summary>
    [Collection("Site")]
    public class NestedTabPanelTests
    {
        private const string Common = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ConfigTabCommon$ConfigTabCommon$ctl01$";
        private readonly SiteFixture _site;

        public NestedTabPanelTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheStatusRowsUpdateSendsTheNewValue()
        {
            _site.WriteProperty("Actors/Relais/Pool pump", "ActValue", "0");
            HttpClient client = _site.NewClient();
            WebForm page = await WebForm.OpenAsync(client, "Panels/Computer/Assistants/SetRelais/ConfigRelais.aspx?entryname=Pool+pump");
            _site.WriteProperty("Actors/Relais/Pool pump", "ActValue", "77");

            string delta = await PostAsync(client, page, Common + "ConfigRowStatus$ctl00$UpdatePanelStatus", Common + "ConfigRowStatus$ctl00$ButtonUpdate$ImageButton");

            Match status = Regex.Match(delta, @"\|updatePanel\|[^|]*ConfigRowStatus_ctl00_UpdatePanelStatus\|([^|]*)\|");
            Assert.True(status.Success, delta);
            Assert.Contains(": 77", status.Groups[1].Value);
        }

        [Fact]
        public async Task TheInterfacesRenameNamesOnlyPanelsOfThePage()
        {
            HttpClient client = _site.NewClient();
            WebForm page = await WebForm.OpenAsync(client, "Panels/Computer/Assistants/Interface/ConfigInterface.aspx?interface=KNX");
            string html = page.Html;

            string delta = await PostAsync(client, page, Common + "ConfigRowName$ctl00$UpdatePanelRename", Common + "ConfigRowName$ctl00$ButtonRenameNode$ImageButton");

            string refresh = Regex.Match(delta, @"\|panelsToRefreshIDs\|\|([^|]*)\|").Groups[1].Value;
            foreach (string panel in refresh.Split(','))
            {
                Assert.Contains("id=\"" + panel.Replace('$', '_') + "\"", html);
            }
            Assert.Contains("PopUpRename.aspx", delta);
        }

        /// <summary>
        /// Posts the page back as the browser's partial postback from <paramref name="button"/> in
        /// <paramref name="panel"/>, and gives the answer.
        /// </summary>
        private static async Task<string> PostAsync(HttpClient client, WebForm page, string panel, string button)
        {
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");
            var values = new Dictionary<string, string>
            {
                ["ctl00$MainScriptManager"] = panel + "|" + button,
                ["__ASYNCPOST"] = "true",
            };
            return await TimeSwitch.SitePost.Answer(await page.ClickAsync(button, values));
        }
    }
}
