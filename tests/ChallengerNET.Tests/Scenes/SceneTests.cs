using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Scenes
{
    /// <summary>
    /// The scenes assistant (~/Panels/Computer/Assistants/Scenes/Scenes.aspx): calling a scene,
    /// adding one through its pop-up.
    /// </summary>
    [Collection("Site")]
    public class SceneTests
    {
        private const string ScenesPage = "Panels/Computer/Assistants/Scenes/Scenes.aspx";

        private readonly SiteFixture _site;

        public SceneTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF');
        }

        [Fact]
        public async Task CallingASceneSetsItsDevicesValues()
        {
            _site.WriteProperty("Actors/Relais/W6 scene relay", "ProcValue", "0");
            _site.WriteProperty("Actors/Dimmer/W6 scene dimmer", "ProcValue", "0");
            _site.WriteProperty("Controls/Scenes/W6Call", "Description", "W6 call scene");
            _site.WriteProperty("Controls/Scenes/W6Call", "RelaisValues", "W6 scene relay=1");
            _site.WriteProperty("Controls/Scenes/W6Call", "DimmerValues", "W6 scene dimmer=200");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ScenesPage);
            int title = page.Html.IndexOf(">W6 call scene<");
            Assert.True(title > 0);
            string button = System.Text.RegularExpressions.Regex.Match(page.Html.Substring(title), "name=\"([^\"]*SceneButton\\$ImageButton)\"").Groups[1].Value;

            HttpResponseMessage response = await page.ClickAsync(button);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("1", Read("Actors/Relais/W6 scene relay", "ProcValue"));
            Assert.Equal("200", Read("Actors/Dimmer/W6 scene dimmer", "ProcValue"));
        }

        [Fact]
        public async Task TheAddPopUpMakesTheSceneAndOpensItsConfiguration()
        {
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ScenesPage);
            await page.ClickAsync(page.Field("SceneControlAdd$SceneButton$ImageButton"));

            HttpResponseMessage response = await page.ClickAsync(page.Field("NewScenePopUp$SaveClicked$ImageButton"),
                new Dictionary<string, string> { [page.Field("NewScenePopUp$InputTextbox")] = "W6NewScene" });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Contains("ConfigScene.aspx?Scene=W6NewScene", WebUtility.UrlDecode(response.Headers.Location.ToString()));
            Assert.Equal("W6NewScene", Read("Controls/Scenes/W6NewScene", "Description"));
        }

        [Fact]
        public async Task ASceneWithoutANameIsRefused()
        {
            int before = Directory.GetDirectories(Path.Combine(_site.DataRoot, "Controls", "Scenes")).Length;
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ScenesPage);
            await page.ClickAsync(page.Field("SceneControlAdd$SceneButton$ImageButton"));

            HttpResponseMessage response = await page.ClickAsync(page.Field("NewScenePopUp$SaveClicked$ImageButton"),
                new Dictionary<string, string> { [page.Field("NewScenePopUp$InputTextbox")] = " " });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("altavioAlert(", page.Html);
            Assert.Equal(before, Directory.GetDirectories(Path.Combine(_site.DataRoot, "Controls", "Scenes")).Length);
        }

        [Fact]
        public async Task ScenesWithARoomComeFirstUnderTheirRoomsHeading()
        {
            _site.WriteProperty("Controls/Scenes/W6Roomless", "Description", "W6 roomless scene");
            _site.WriteProperty("Controls/Scenes/W6Cellar", "Description", "W6 cellar scene");
            _site.WriteProperty("Controls/Scenes/W6Cellar", "Room", "W6Cellar");

            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ScenesPage);

            int heading = page.Html.IndexOf("<span class='font-20'>W6Cellar</span>");
            Assert.True(heading > 0);
            Assert.True(heading < page.Html.IndexOf(">W6 cellar scene<"));
            Assert.True(page.Html.IndexOf(">W6 cellar scene<") < page.Html.IndexOf(">W6 roomless scene<"));
        }
    }
}
