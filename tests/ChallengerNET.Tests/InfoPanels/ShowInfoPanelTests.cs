using System;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.InfoPanels
{
    /// <summary>
    /// Watching an info panel (~/Panels/Computer/InfoPanel/ShowInfoPanel.aspx?Panel=..., as the main page
    /// links it) on what the info-panel editor stores under Panels/PC_InfoWeb.
    /// </summary>
    [Collection("Site")]
    public class ShowInfoPanelTests
    {
        private readonly SiteFixture _site;

        public ShowInfoPanelTests(SiteFixture site)
        {
            _site = site;
        }

        private async Task<string> ShowAsync(string name, params (string Name, string Value)[] properties)
        {
            string folder = Path.Combine(_site.DataRoot, "Panels", "PC_InfoWeb", name);
            Directory.CreateDirectory(folder);
            try
            {
                foreach (var property in properties)
                    File.WriteAllText(Path.Combine(folder, property.Name + ".txt"), property.Value);
                HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/InfoPanel/ShowInfoPanel.aspx?Panel=" + name);
                Assert.Equal(HttpStatusCode.OK, response.StatusCode);
                return await response.Content.ReadAsStringAsync();
            }
            finally
            {
                Directory.Delete(folder, true);
            }
        }

        [Fact]
        public async Task APanelsScriptIsShownWithItsPlaceholdersFilledIn()
        {
            string page = await ShowAsync("ScriptPanel", ("Description", "Weather"), ("SiteScript", "<b>on #DATE_SHORT#</b>"), ("Width", "300"));

            Assert.Contains("Weather", page);
            Assert.Contains("<b>on " + DateTime.Now.ToString("MM/dd/yyyy") + "</b>", page);
            Assert.Contains("width:300px", page);
        }

        [Fact]
        public async Task APanelsSiteAddressIsShownInItsFrame()
        {
            string page = await ShowAsync("SitePanel", ("SiteUrl", "http://127.0.0.1/#USER#/forecast"), ("USER", "anna"));

            Assert.Contains("src=\"http://127.0.0.1/anna/forecast\"", page);
        }
    }
}
