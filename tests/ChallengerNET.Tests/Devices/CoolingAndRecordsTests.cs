using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.TimeSwitch;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>
    /// A director's cooling mode switched where another director keeps one too asks (confirmRestart) and the
    /// answer's button sets them all; the records page loads the table-head plug-in its startup script calls.
    /// </summary>
    [Collection("Site")]
    public class CoolingAndRecordsTests
    {
        private const string Tab = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ConfigTabDiretor$";
        private readonly SiteFixture _site;

        public CoolingAndRecordsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SwitchingOneDirectorToCoolingAsksAndTheAllButtonSetsTheOthers()
        {
            foreach (string director in new[] { "Actors/Directors/Hall cooling", "Actors/Directors/Attic cooling" })
            {
                _site.WriteProperty(director, "DirectorLocal", "0");
                _site.WriteProperty(director, "IsCooling", "0");
                _site.WriteProperty(director, "IsHeating", "1");
            }
            const string url = "Panels/Computer/Assistants/SetDirector/ConfigDirector.aspx?entryname=Hall+cooling";
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);
            string coolingOn = Regex.Match(page, "name=\"([^\"]*BoolIsCooling\\$BoolOnButton)\"").Groups[1].Value;

            // The cooling switch's partial postback, as the browser sends it: its answer refreshes no update panel of the
            // meteo row, which the page has not (the row is removed where no meteo is linked).
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");
            string delta = await SitePost.Answer(await SitePost.Click(client, url, page, coolingOn, new Dictionary<string, string>
            {
                [coolingOn] = "",
                ["ctl00$MainScriptManager"] = Tab + "UpdatePanelMain|" + coolingOn,
                ["__ASYNCPOST"] = "true",
            }));
            client.DefaultRequestHeaders.Remove("X-MicrosoftAjax");
            Assert.DoesNotMatch(@"\|panelsToRefreshIDs\|\|[^|]*UpdatePanelConfigMeteo", delta);

            var state = new Dictionary<string, string>();
            foreach (string field in new[] { "__VIEWSTATE", "__EVENTVALIDATION" })
            {
                state[field] = Regex.Match(delta, @"\|hiddenField\|" + field + @"\|([^|]*)\|").Groups[1].Value;
            }
            string saved = await SitePost.Answer(await SitePost.Click(client, url, page, Tab + "ButtonSave1$ImageButton", state));
            Assert.Matches(@"confirmRestart\('[^']*ButtonIsCoolingAll_ImageButton', '[^']*', '[^']*ButtonIsCoolingSingle_ImageButton'\);", saved);
            Assert.Equal("0", ConfigPage.Read(_site, "Actors/Directors/Attic cooling", "IsCooling"));

            string all = Regex.Match(saved, "name=\"([^\"]*ButtonIsCoolingAll\\$ImageButton)\"").Groups[1].Value;
            await SitePost.Answer(await SitePost.Click(client, url, saved, all));

            Assert.Equal("True", ConfigPage.Read(_site, "Actors/Directors/Hall cooling", "IsCooling"));
            Assert.Equal("True", ConfigPage.Read(_site, "Actors/Directors/Attic cooling", "IsCooling"));
            Assert.Equal("False", ConfigPage.Read(_site, "Actors/Directors/Attic cooling", "IsHeating"));
        }

        [Fact]
        public async Task TheRecordsPageLoadsTheTableHeadPlugInBeforeItsCall()
        {
            _site.WriteProperty("Controls/LogAndRecord/Carport", "DataPath", "Carport");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync("Panels/Computer/Assistants/LogAndRecord/Records.aspx?LogInstance=Carport");

            int jquery = page.IndexOf("<script src=\"./../../../../scripts/jquery/jquery-2.1.4.min.js\"", StringComparison.Ordinal);
            int plugIn = page.IndexOf("<script src=\"/Visi2/scripts/jquery/jquery.tableheadfixer.js\"", StringComparison.Ordinal);
            Assert.True(0 < jquery && jquery < plugIn && plugIn < page.IndexOf(".tableHeadFixer(", StringComparison.Ordinal), page);
            Assert.Contains("tableHeadFixer", await client.GetStringAsync("scripts/jquery/jquery.tableheadfixer.js"));
        }
    }
}
