using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Scenes
{
    /// <summary>
    /// The scene configuration (~/Panels/Computer/Assistants/Scenes/ConfigScene.aspx): a scene
    /// element's changed value is kept in the scene, and calling the scene applies it.
    /// </summary>
    [Collection("Site")]
    public class ConfigSceneTests
    {
        private const string ConfigScenePage = "Panels/Computer/Assistants/Scenes/ConfigScene.aspx";

        private readonly SiteFixture _site;

        public ConfigSceneTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF');
        }

        [Fact]
        public async Task ChangedElementValuesAreSavedAndTheSceneCallAppliesThem()
        {
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ConfigScenePage + "?Scene=Evening");
            await page.PostAsync(new Dictionary<string, string>
            {
                [page.Field("DimmerValueSlider$ActValue")] = "200",
                [page.Field("DimmerValueSlider$ButtonClick")] = string.Empty,
            });
            HttpResponseMessage response = await page.PostAsync(new Dictionary<string, string> { [page.Field("RelaisBool$BoolOffButton")] = string.Empty });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("SampleDimmer=200", Read("Controls/Scenes/Evening", "DimmerValues"));
            Assert.Equal("SampleRelais=0", Read("Controls/Scenes/Evening", "RelaisValues"));

            _site.WriteProperty("Actors/Relais/SampleRelais", "ProcValue", "1");
            _site.WriteProperty("Actors/Dimmer/SampleDimmer", "ProcValue", "0");
            WebForm scenes = await WebForm.OpenAsync(_site.NewClient(), "Panels/Computer/Assistants/Scenes/Scenes.aspx");
            string button = Regex.Match(scenes.Html.Substring(scenes.Html.IndexOf(">Evening<")), "name=\"([^\"]*SceneButton\\$ImageButton)\"").Groups[1].Value;
            await scenes.ClickAsync(button);

            Assert.Equal("0", Read("Actors/Relais/SampleRelais", "ProcValue"));
            Assert.Equal("200", Read("Actors/Dimmer/SampleDimmer", "ProcValue"));
        }

        [Fact]
        public async Task TheTemperatureSliderShowsTheScenesTemperature()
        {
            _site.WriteProperty("Actors/Dimmer/TunableLamp", "ColorChanger", "tunablewhite");
            _site.WriteProperty("Actors/Dimmer/TunableLamp", "ActTemperature", "5000");
            _site.WriteProperty("Controls/Scenes/Warm", "DimmerValues", "TunableLamp=100=0=0=0=ColorTemperature=3000");

            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ConfigScenePage + "?Scene=Warm");

            Assert.Matches("setActValue\\('[^']*DimmerColorTemperatureSlider[^']*', 3000\\);", page.Html);
        }

        [Fact]
        public async Task TheSceneListsOffButtonTurnsTheScenesDevicesOff()
        {
            _site.WriteProperty("Actors/Relais/SampleRelais", "ProcValue", "1");
            _site.WriteProperty("Actors/Dimmer/SampleDimmer", "ProcValue", "90");
            WebForm scenes = await WebForm.OpenAsync(_site.NewClient(), "Panels/Computer/Assistants/Scenes/Scenes.aspx");
            string button = Regex.Match(scenes.Html.Substring(scenes.Html.IndexOf(">Evening<")), "name=\"([^\"]*DeaktivateButton\\$ImageButton)\"").Groups[1].Value;

            HttpResponseMessage response = await scenes.ClickAsync(button);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("0", Read("Actors/Relais/SampleRelais", "ProcValue"));
            Assert.Equal("0", Read("Actors/Dimmer/SampleDimmer", "ProcValue"));
        }

        [Fact]
        public async Task WithoutASceneThePageGoesBackToTheSceneList()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(ConfigScenePage);

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("Scenes.aspx", response.Headers.Location.ToString());
        }
    }
}
