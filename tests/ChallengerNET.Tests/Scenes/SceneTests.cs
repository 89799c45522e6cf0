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
            _site.WriteProperty("Actors/Relais/Scene relay", "ProcValue", "0");
            _site.WriteProperty("Actors/Dimmer/Scene dimmer", "ProcValue", "0");
            _site.WriteProperty("Controls/Scenes/Call", "Description", "Call scene");
            _site.WriteProperty("Controls/Scenes/Call", "RelaisValues", "Scene relay=1");
            _site.WriteProperty("Controls/Scenes/Call", "DimmerValues", "Scene dimmer=200");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ScenesPage);
            int title = page.Html.IndexOf(">Call scene<");
            Assert.True(title > 0);
            string button = System.Text.RegularExpressions.Regex.Match(page.Html.Substring(title), "name=\"([^\"]*SceneButton\\$ImageButton)\"").Groups[1].Value;

            HttpResponseMessage response = await page.ClickAsync(button);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("1", Read("Actors/Relais/Scene relay", "ProcValue"));
            Assert.Equal("200", Read("Actors/Dimmer/Scene dimmer", "ProcValue"));
        }

        [Fact]
        public async Task TheAddPopUpMakesTheSceneAndOpensItsConfiguration()
        {
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ScenesPage);
            await page.ClickAsync(page.Field("SceneControlAdd$SceneButton$ImageButton"));

            HttpResponseMessage response = await page.ClickAsync(page.Field("NewScenePopUp$SaveClicked$ImageButton"),
                new Dictionary<string, string> { [page.Field("NewScenePopUp$InputTextbox")] = "NewScene" });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Contains("ConfigScene.aspx?Scene=NewScene", WebUtility.UrlDecode(response.Headers.Location.ToString()));
            Assert.Equal("NewScene", Read("Controls/Scenes/NewScene", "Description"));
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
            _site.WriteProperty("Controls/Scenes/Roomless", "Description", "Roomless scene");
            _site.WriteProperty("Controls/Scenes/Cellar", "Description", "Cellar scene");
            _site.WriteProperty("Controls/Scenes/Cellar", "Room", "Cellar");

            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ScenesPage);

            int heading = page.Html.IndexOf("<span class='font-20'>Cellar</span>");
            Assert.True(heading > 0);
            Assert.True(heading < page.Html.IndexOf(">Cellar scene<"));
            Assert.True(page.Html.IndexOf(">Cellar scene<") < page.Html.IndexOf(">Roomless scene<"));
        }
    }
}
