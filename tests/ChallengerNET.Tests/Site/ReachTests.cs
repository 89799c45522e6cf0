using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Panels;
using Xunit;

namespace ChallengerNET.Tests.Site
{
    /// <summary>
    /// What a user could not click or reach: the shell's info bar, the camera's and vehicle's pop-ups and
    /// the camera view, the item's configuration, the push button's configuration scripts and the screen lock.
    /// </summary>
    [Collection("Site")]
    public class ReachTests
    {
        private const string Security = "System/Security/VisiLock";
        private readonly SiteFixture _site;

        public ReachTests(SiteFixture site)
        {
            _site = site;
        }

        private static async Task<string> IsVisiLocked(HttpClient client)
        {
            HttpResponseMessage response = await client.PostAsync("Panels/Computer/Main/AjaxUpdate.aspx/IsVisiLocked",
                new StringContent("{}", Encoding.UTF8, "application/json"));
            return await response.Content.ReadAsStringAsync();
        }

        /// <summary>The shell, as the start page opens it (its first answer sends the browser back with its cookies set).</summary>
        private static async Task<string> Shell(HttpClient client)
        {
            HttpResponseMessage opened = await client.GetAsync("Panels/Computer/Main/Main.aspx");
            if (opened.StatusCode == HttpStatusCode.Redirect)
            {
                opened = await client.GetAsync(opened.Headers.Location);
            }
            return await opened.Content.ReadAsStringAsync();
        }

        [Fact]
        public async Task TheInfoBarsIconsShowTheirNamesAndOpenTheirPages()
        {
            HttpClient client = _site.NewClient();
            string shell = await Shell(client);

            Assert.Matches("id=\"altaVio_InfoBar_IconSettings_New\"[^>]*onclick=\"[^\"]*ZeroConfig/PopUpNewDevices.aspx[^>]*>Settings<", shell);
            Assert.Matches("id=\"altaVio_InfoBar_IconMessage_New\"[^>]*onclick=\"[^\"]*Messageing/Messaging.aspx[^>]*>Message<", shell);
            Assert.Matches("id=\"altaVio_InfoBar_IconRefresh_New\"[^>]*onclick=\"[^\"]*ButtonRefresh[^>]*>Refresh<", shell);
            Assert.Equal(HttpStatusCode.OK, (await client.GetAsync("Panels/Computer/ZeroConfig/PopUpNewDevices.aspx")).StatusCode);
            Assert.Equal(HttpStatusCode.OK, (await client.GetAsync("Panels/Computer/Messageing/Messaging.aspx")).StatusCode);
        }

        [Fact]
        public async Task TheMapOpensTheCamerasAndTheVehiclesPopUps()
        {
            HttpClient client = _site.NewClient();
            Assert.Contains("Map/ShowMap.aspx?map=Lost_And_Found", await Shell(client));
            string map = WebUtility.HtmlDecode(await client.GetStringAsync("Panels/Computer/Map/ShowMap.aspx?map=Lost_And_Found&Standalone=false"));

            foreach (string popUp in new[] { "VideoCamera/PopUpCamera.aspx?path=%5cSensors%5cCameras%5cPorch+camera", "SetVehicle/PopUpVehicle.aspx?path=%5cSensors%5cVehicles%5cFamily+car" })
            {
                Assert.Contains("data-popuppage=\"/Visi2/Panels/Computer/Assistants/" + popUp, map);
                Assert.Equal(HttpStatusCode.OK, (await client.GetAsync("Panels/Computer/Assistants/" + popUp)).StatusCode);
            }
        }

        [Fact]
        public async Task TheCamerasViewButtonOpensTheViewFromTheMapsPage()
        {
            HttpClient client = _site.NewClient();
            WebForm popUp = await WebForm.OpenAsync(client, "Panels/Computer/Assistants/VideoCamera/PopUpCamera.aspx?path=%5cSensors%5cCameras%5cPorch+camera");
            await popUp.PostAsync(new Dictionary<string, string>(), popUp.Field("ButtonViewCamPic$ImageButton"));

            // The script takes the address from the parent's page (the map), as a browser would with new URL.
            Match script = Regex.Match(popUp.Body, "parent.location.href=new URL\\('([^']*)', parent.location.href\\).href;");
            Assert.True(script.Success, popUp.Body);
            var target = new Uri(new Uri(client.BaseAddress, "Panels/Computer/Map/ShowMap.aspx"), script.Groups[1].Value);
            Assert.Equal("/Visi2/Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx", target.AbsolutePath);
            Assert.Equal(HttpStatusCode.OK, (await client.GetAsync(target)).StatusCode);
        }

        [Fact]
        public async Task TheItemsConfigurationButtonRunsAfterTheAddressLookupAndListsThePositions()
        {
            const string Node = "Sensors/Items/Shed keys";
            _site.WriteProperty(Node, "ActPosition", "47.3769;8.5417");
            _site.WriteProperty(Node, "PositionLog", "2026-12-14 10:00;47.3769;8.5417\r\n2026-12-14 11:00;no fix\r\n");
            HttpClient client = _site.NewClient();
            WebForm popUp = await WebForm.OpenAsync(client, "Panels/Computer/Assistants/SetItem/PopUpItem.aspx?path=%5cSensors%5cItems%5cShed+keys");
            await popUp.PostAsync(new Dictionary<string, string>(), popUp.Field("ButtonCfg$ImageButton"));

            Assert.Contains("top.setUrlOfCurrentIframe('/Visi2/Panels/Computer/Assistants/SetItem/ConfigItem.aspx?entryname=Shed+keys", popUp.Body);
            Assert.Contains("function findOutAddresses()", await client.GetStringAsync("scripts/positioning/positions.js?rev16382"));
            string config = await client.GetStringAsync("Panels/Computer/Assistants/SetItem/ConfigItem.aspx?entryname=Shed+keys&HasPosition=True");
            Assert.Contains("<span class='coordinates resolve'>47.3769,8.5417</span>", config);
            Assert.Contains("2026-12-14 11:00;no fix", config);
        }

        [Fact]
        public async Task ThePushButtonsConfigurationLoadsJscolorBeforeItsInit()
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync("Panels/Computer/Assistants/SetTaster/ConfigTaster.aspx?entryname=SampleSwitch");

            int script = page.IndexOf("<script src=\"/Visi2/scripts/jscolor/jscolor.js?rev16382\"", StringComparison.Ordinal);
            Assert.True(script >= 0 && script < page.IndexOf("jscolor.init();", StringComparison.Ordinal));
            Assert.Equal(HttpStatusCode.OK, (await client.GetAsync("scripts/jscolor/jscolor.js?rev16382")).StatusCode);
            Assert.NotEqual(HttpStatusCode.OK, (await client.GetAsync("Panels/Computer/Assistants/SetTaster/ConfigTaster.aspx?entryname=..%2f..%2f..%2fActors")).StatusCode);
        }

        [Fact]
        public async Task TheScreenLockHoldsUntilTheRightCode()
        {
            const string SetSecurity = "Panels/Computer/Assistants/Security/SetSecurity.aspx";
            HttpClient client = _site.NewClient();
            try
            {
                // Without a lock code the screen is not locked.
                WebForm page = await WebForm.OpenAsync(client, SetSecurity);
                await page.PostAsync(new Dictionary<string, string>(), page.Field("ButtonLockScreen$ImageButton"));
                Assert.Equal("{\"d\":false}", await IsVisiLocked(client));

                _site.WriteProperty(Security, "Password", "1234");
                page = await WebForm.OpenAsync(client, SetSecurity);
                await page.PostAsync(new Dictionary<string, string>(), page.Field("ButtonLockScreen$ImageButton"));
                Assert.Equal("{\"d\":true}", await IsVisiLocked(client));
                Assert.Contains("AjaxUpdate.aspx/IsVisiLocked", await client.GetStringAsync("scripts/altavio.js"));

                foreach (string code in new[] { "9999", "1234" })
                {
                    WebForm locking = await WebForm.OpenAsync(client, "Panels/Computer/Assistants/Security/Locking.aspx");
                    await locking.PostAsync(new Dictionary<string, string> { ["Keypad$KeyPadTextBox"] = code }, "Keypad$ButtonOk$ImageButton");
                    Assert.Equal(code == "1234" ? "{\"d\":false}" : "{\"d\":true}", await IsVisiLocked(client));
                    Assert.Equal(code == "1234" ? HttpStatusCode.Redirect : HttpStatusCode.OK, locking.Response.StatusCode);
                }
            }
            finally
            {
                _site.WriteProperty(Security, "Locked", "false");
                _site.DeleteProperty(Security, "Password");
            }
        }
    }
}
