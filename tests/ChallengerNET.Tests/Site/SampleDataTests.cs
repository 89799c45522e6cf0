using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Devices;
using ChallengerNET.Tests.Interfaces;
using IpCamera;
using Xunit;

namespace ChallengerNET.Tests.Site
{
    /// <summary>
    /// A site of its own on a fresh copy of the shipped sample (data root and templates), so that
    /// no other test's folders help: each job runs on what the sample holds.
    /// </summary>
    [CollectionDefinition("Sample")]
    public class SampleCollection : ICollectionFixture<SiteFixture>
    {
    }

    /// <summary>
    /// The jobs that read a folder, node or template the sample ships, each run as a
    /// user runs it on the sample: nothing here writes the folder, node or template its page reads.
    /// </summary>
    [Collection("Sample")]
    public class SampleDataTests
    {
        private const string Assistants = "Panels/Computer/Assistants/";
        private readonly SiteFixture _site;

        public SampleDataTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string node, string name)
        {
            return ConfigPage.Read(_site, node, name);
        }

        /// <summary>Opens the page, sets the fields and clicks the image button; answers the response.</summary>
        private async Task<HttpResponseMessage> Click(HttpClient client, string url, string button, Dictionary<string, string> values)
        {
            string page = await Form.Open(client, url);
            Dictionary<string, string> form = Form.Fields(page);
            foreach (KeyValuePair<string, string> value in values)
            {
                form[Form.Name(page, value.Key)] = value.Value;
            }
            Form.Click(form, Form.Name(page, button + "$ImageButton"));
            return await Form.Post(client, url, form);
        }

        [Fact]
        public async Task ANewStatusIsCreated()
        {
            HttpResponseMessage response = await Click(_site.NewClient(), Assistants + "Status/ConfigStatus.aspx", "ButtonCreateStatus",
                new Dictionary<string, string> { ["TextBoxName"] = "Holidays", ["TextBoxDescription"] = "Away on holidays" });

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.Equal("Away on holidays", Read("Controls/Status/Holidays", "Description"));
        }

        [Fact]
        public async Task ANewRecordingIsCreated()
        {
            HttpResponseMessage response = await Click(_site.NewClient(), Assistants + "LogAndRecord/ConfigRecords.aspx", "ButtonCreatenewInstance",
                new Dictionary<string, string> { ["TextBoxDescription"] = "Cellar log", ["TextBoxPath"] = "cellar" });

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.EndsWith("cellar", Read("Controls/LogAndRecord/Cellar_log", "DataPath"));
        }

        [Fact]
        public async Task AMediaStoreMadeByItsPopUpIsBrowsedFromTheMusicUpdate()
        {
            // The music folder is the user's own, outside the data root.
            string music = Path.Combine(_site.DataRoot, "..", "Own music");
            Directory.CreateDirectory(music);
            HttpClient client = _site.NewClient();
            await Form.Open(client, "Panels/Computer/Media/MusicUpdate.aspx");
            const string popUp = "Panels/Computer/Media/Config/PopUpNewMediaStore.aspx?postbackid=x";
            string page = await Form.Open(client, popUp);
            Dictionary<string, string> form = Form.Fields(page);
            form[Form.Name(page, "TextBoxName")] = "Cellar";
            form[Form.Name(page, "TextBoxMusicFilePath")] = music + "\\";
            form["__EVENTTARGET"] = Form.Name(page, "ButtonSave$ImageButton");
            Assert.Contains("hidePopUp(); var btn", await (await Form.Post(client, popUp, form)).Content.ReadAsStringAsync());

            HttpResponseMessage response = await Click(client, "Panels/Computer/Media/MusicUpdate.aspx", "ButtonBrowse", new Dictionary<string, string> { ["ListBoxMediaStore"] = "Cellar" });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("Filer.aspx", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task TheMenuChooserDrawsTheRecipesAndAddsOne()
        {
            const string url = "mobile/Assistants/MenuChooser.aspx";
            HttpClient client = _site.NewClient();
            Assert.Contains("Pumpkin soup", await Form.Open(client, url));

            HttpResponseMessage response = await Click(client, url, "AddMenu", new Dictionary<string, string> { ["TypeDropdown"] = "Soup", ["TitleTextBox"] = "Leek soup" });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains(";Soup;Leek soup", File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "Menu", "Menu.txt")));
        }

        [Fact]
        public async Task TheMessageCheckFindsNoWaitingMessage()
        {
            HttpResponseMessage response = await _site.NewClient().PostAsync("Panels/Computer/Main/AjaxUpdate.aspx/GetMessagingImage",
                new StringContent("{}", Encoding.UTF8, "application/json"));

            Assert.Equal("{\"d\":null}", await response.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task TheFunctionDescriptionListsTheDevicesOfTheSection()
        {
            // The sample's devices belong to no section (PosP), so the empty section lists them all.
            string page = await Form.Open(_site.NewClient(), Assistants + "Lists/Doc_Funktionsbeschrieb_V1.aspx?Object=Anlage&PosP=&Version=1");

            Assert.Contains("Garden pump", page);
            Assert.Contains("Bathroom heating", page);
            Assert.Contains("Front window", page);
        }

        [Theory]
        [InlineData("SetDirector/ConfigDirector.aspx?entryname=Bathroom+heating", "Actors/Directors/Bathroom heating")]
        [InlineData("SetDetector/ConfigDetector.aspx?entryname=Stairs+motion", "Sensors/Detectors/Stairs motion")]
        [InlineData("SetReader/ConfigReader.aspx?entryname=Garage+door", "Sensors/Reader/Garage door")]
        [InlineData("SetItem/ConfigItem.aspx?entryname=House+keys", "Sensors/Items/House keys")]
        [InlineData("SetRCU/ConfigRCU.aspx?entryname=Bedroom+IR", "Sensors/RCU/Bedroom IR")]
        [InlineData("SetRCUSender/ConfigRCUSender.aspx?entryname=Radio+sender", "Actors/RCUSender/Radio sender")]
        [InlineData("SetVehicle/ConfigVehicle.aspx?entryname=Family+car", "Sensors/Vehicles/Family car")]
        [InlineData("SetMeteo/ConfigMeteo.aspx?entryname=Roof+temperature", "Sensors/Meteo/Roof temperature")]
        [InlineData("SetAlarm/ConfigAlarm.aspx?entryname=Front+window", "Sensors/Alarm/Front window")]
        public async Task TheSampleNodesConfigurationSavesItsName(string page, string node)
        {
            HttpResponseMessage response = await Click(_site.NewClient(), Assistants + page, "ConfigTabCommon$ButtonSave1",
                new Dictionary<string, string> { ["TextBoxDescription"] = "Renamed " + node });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("Renamed " + node, Read(node, "Description"));
        }

        [Fact]
        public async Task TheDisplaysInputSavesItsName()
        {
            const string node = "Sensors/IADisplays/Entrance panel/Inputs/Key1";

            await ConfigPage.SaveName(_site, Assistants + "IADisplays/ConfigPanelInputOutput.aspx?Path=" + WebUtility.UrlEncode(Path.Combine(_site.DataRoot, node)), "Door key", "ConfigTabGeneral");

            Assert.Equal("Door key", Read(node, "Description"));
        }

        [Fact]
        public async Task TheTimeSwitchSavesItsTimes()
        {
            const string tab = "ConfigTabTimeSwitch$";
            string url = Assistants + "TimeSwitch/ConfigTimeSwitch.aspx?TimeSwitch=" + WebUtility.UrlEncode(Path.Combine(_site.DataRoot, "Controls", "TimeSwitch", "Garden lights"));

            HttpResponseMessage response = await Click(_site.NewClient(), url, tab + "ButtonSave1", new Dictionary<string, string>
            {
                [tab + "ctl01$ConfigRowEntries$ctl00$ControlID_Line0$ListBoxHourFrom"] = "06",
            });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("06:00;19:30", Read("Controls/TimeSwitch/Garden lights", "Times"));
        }

        [Fact]
        public async Task TheCameraShowsThePictureOfItsStreamingPort()
        {
            using (new CameraStandIn(int.Parse(Read("Sensors/Cameras/Porch camera", "StreamingPort")), CameraStandIn.Picture(64, 48, Color.Red)))
            {
                HttpResponseMessage response = await _site.NewClient().GetAsync("_Library/Cam.ashx?cam=Porch+camera");

                using (var bitmap = new Bitmap(await response.Content.ReadAsStreamAsync()))
                {
                    Color pixel = bitmap.GetPixel(10, 10);
                    Assert.True(pixel.R > 200 && pixel.G < 60 && pixel.B < 60, pixel.ToString());
                }
            }
        }

        [Fact]
        public async Task ANewInterfaceIsMadeFromTheSampleTemplate()
        {
            string answer = await new AssistantClient(_site).Click(Assistants + "Interface/PopUpNewInterface.aspx", "ButtonSave$ImageButton", new Dictionary<string, string>
            {
                { "TextBoxName", "Cellar bus" },
                { "TextBoxDescription", "Cellar bus" },
                { "ListBoxType", "InterfaceComputerAssistant-KissNet" },
            });

            Assert.Contains("ConfigInterface.aspx?interface=Cellar", answer);
            Assert.Equal("KissNet", Read("Interface/Cellar bus", "Type"));
        }

        [Fact]
        public async Task ANewMediaZoneIsMadeFromTheSampleTemplate()
        {
            const string url = "Panels/Computer/Media/Config/PopUpNewMediaTube.aspx";
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, url);
            Dictionary<string, string> form = Form.Fields(page);
            form[Form.Name(page, "TextBoxName")] = "Kitchen";
            form[Form.Name(page, "TextBoxDescription")] = "Kitchen radio";
            form["__EVENTTARGET"] = Form.Name(page, "ButtonSave$ImageButton");

            string answer = await (await Form.Post(client, url, form)).Content.ReadAsStringAsync();

            Assert.Contains("top.location.href", answer);
            Assert.Equal("Kitchen radio", Read("Actors/MediaTubes/Kitchen", "Description"));
            Assert.Equal("Actors.MediaTubes.Zone", Read("Actors/MediaTubes/Kitchen", "Template"));
        }

        [Fact]
        public async Task ANewDeviceControlIsMadeFromTheSampleTemplate()
        {
            HttpResponseMessage response = await Click(_site.NewClient(), Assistants + "DeviceControl/PopUpNewDeviceControl.aspx", "ButtonSave",
                new Dictionary<string, string> { ["TextBoxName"] = "Player", ["TextBoxDescription"] = "Living room player" });

            Assert.Contains("devicecontrol=Player", await response.Content.ReadAsStringAsync());
            Assert.Equal("Actors.DeviceControls.Device", Read("Actors/DeviceControls/Player", "Template"));
            Assert.Equal("Living room player", Read("Actors/DeviceControls/Player", "Description"));
        }

        [Fact]
        public async Task ANewDisplayInputIsMadeFromTheSampleTemplate()
        {
            HttpResponseMessage response = await Click(_site.NewClient(), Assistants + "IADisplays/PopUpNew.aspx?iadisplay=Entrance+panel&postbackid=x&displayname=Input&subtype=Inputs", "ButtonSave",
                new Dictionary<string, string> { ["TextBoxName"] = "Key2", ["TextBoxDescription"] = "Light key", ["ListBoxTemplates"] = "Sensors.IADisplays.%.Inputs.Key" });

            Assert.Contains("parent.hidePopUp(); var btn", await response.Content.ReadAsStringAsync());
            Assert.Equal("Light key", Read("Sensors/IADisplays/Entrance panel/Inputs/Key2", "Description"));
        }
    }
}
