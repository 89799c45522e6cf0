using System.Collections.Generic;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Scenes
{
    /// <summary>
    /// A scene element's slider (ConfigScene, SceneElementControl): its click's partial postback, as the browser sends it
    /// to the slider button's own update panel, stores the value and answers with the element's panel, naming no panel
    /// to refresh that the page does not hold.
    /// </summary>
    [Collection("Site")]
    public class SceneElementSliderTests
    {
        private readonly SiteFixture _site;

        public SceneElementSliderTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheDimmersSliderAnswersWithTheElementsPanel()
        {
            _site.WriteProperty("Controls/Scenes/Slider", "DimmerValues", "SampleDimmer=0");
            HttpClient client = _site.NewClient();
            WebForm page = await WebForm.OpenAsync(client, "Panels/Computer/Assistants/Scenes/ConfigScene.aspx?Scene=Slider");
            string html = page.Html;
            string button = page.Field("DimmerValueSlider$ButtonClick");
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");

            await page.ClickAsync(button, new Dictionary<string, string>
            {
                [page.Field("DimmerValueSlider$ActValue")] = "180",
                ["ctl00$MainScriptManager"] = button.Replace("$ButtonClick", "$ctl02|") + button,
                ["__ASYNCPOST"] = "true",
            });

            Assert.Equal("SampleDimmer=180", _site.ReadProperty("Controls/Scenes/Slider", "DimmerValues"));
            Assert.Contains("|updatePanel|" + button.Replace("DimmerValueSlider$ButtonClick", "DimmerSliderUpdatePanel").Replace('$', '_') + "|", page.Html);
            foreach (string panel in Regex.Match(page.Html, @"\|panelsToRefreshIDs\|\|([^|]*)\|").Groups[1].Value.Split(','))
            {
                Assert.Contains("id=\"" + panel.Replace('$', '_') + "\"", html);
            }
        }
    }
}
