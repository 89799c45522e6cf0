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
    /// The scenes assistant's new-scene pop-up (PopUpNewScene.ascx, served from its markup): the add button's
    /// partial postback, as the browser sends it, brings the main panel back with the pop-up, whose save makes a
    /// copy of a scene in a room.
    /// </summary>
    [Collection("Site")]
    public class NewScenePopUpTests
    {
        private const string ScenesPage = "Panels/Computer/Assistants/Scenes/Scenes.aspx";
        private readonly SiteFixture _site;

        public NewScenePopUpTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheAddButtonsPartialAnswerBringsThePopUpThatSavesACopyInARoom()
        {
            _site.WriteProperty("Maps/DiningFloor", "Rooms", "Dining room");
            _site.WriteProperty("Controls/Scenes/Dinner", "RelaisValues", "SampleRelais=1");
            HttpClient client = _site.NewClient();
            WebForm page = await WebForm.OpenAsync(client, ScenesPage);
            string add = page.Field("SceneControlAdd$SceneButton$ImageButton");
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");

            await page.ClickAsync(add, new Dictionary<string, string>
            {
                ["ctl00$MainScriptManager"] = "ctl00$ContentPlaceHolder$SceneControlAdd$SceneUpdatePanel|" + add,
                ["__ASYNCPOST"] = "true",
            });

            // The main panel comes back under the id the browser finds from its unique id.
            Assert.Matches(@"\|updatePanel\|ctl00_ContentPlaceHolder_MainUpdatePanel\|[^|]*name=""[^""]*NewScenePopUp\$InputTextbox""", page.Html);
            client.DefaultRequestHeaders.Remove("X-MicrosoftAjax");
            var values = new Dictionary<string, string>
            {
                [page.Field("NewScenePopUp$InputTextbox")] = "Dinner copy",
                [page.Field("NewScenePopUp$DropDownCreateSceneCopy")] = "Dinner",
                [page.Field("NewScenePopUp$DropDownListRooms")] = "Dining room",
            };
            foreach (string field in new[] { "__VIEWSTATE", "__EVENTVALIDATION" })
            {
                values[field] = Regex.Match(page.Html, @"\|hiddenField\|" + field + @"\|([^|]*)\|").Groups[1].Value;
            }
            HttpResponseMessage response = await page.ClickAsync(page.Field("NewScenePopUp$SaveClicked$ImageButton"), values);

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            string scene = Path.Combine(_site.DataRoot, "Controls", "Scenes", "Dinner_copy");
            Assert.Equal("Dining room", File.ReadAllText(Path.Combine(scene, "Room.txt")).Trim('\uFEFF'));
            Assert.Equal("SampleRelais=1", File.ReadAllText(Path.Combine(scene, "RelaisValues.txt")).Trim('\uFEFF'));
        }
    }
}
