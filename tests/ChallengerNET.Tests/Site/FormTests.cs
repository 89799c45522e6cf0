using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Panels;
using Xunit;

namespace ChallengerNET.Tests.Site
{
    /// <summary>
    /// Forms whose save or update button failed on good input: the function editor, the system
    /// settings' network update, the main media store's folder, meter values by hand and the rights.
    /// </summary>
    [Collection("Site")]
    public class FormTests
    {
        private readonly SiteFixture _site;

        public FormTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        /// <summary>
        /// What a browser sends besides the fields WebForm takes: every text area's text, and nothing for a
        /// list box with no line selected.
        /// </summary>
        private static Dictionary<string, string> BrowserFields(string body)
        {
            var fields = new Dictionary<string, string>();
            foreach (Match area in Regex.Matches(body, "<textarea[^>]*name=\"([^\"]*)\"[^>]*>(.*?)</textarea>", RegexOptions.Singleline))
            {
                fields[area.Groups[1].Value] = WebUtility.HtmlDecode(Regex.Replace(area.Groups[2].Value, "^\r?\n", ""));
            }
            foreach (Match list in Regex.Matches(body, "<select[^>]*name=\"([^\"]*)\"[^>]*size=\"[^\"]*\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                if (!list.Groups[2].Value.Contains("selected=\"selected\""))
                {
                    fields[list.Groups[1].Value] = null;
                }
            }
            return fields;
        }

        [Fact]
        public async Task AFunctionIsSavedAgainInItsEditor()
        {
            const string Edit = "Panels/Computer/Assistants/Functions/EditFunction.aspx";
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Edit + "?function=new");
            var values = BrowserFields(form.Body);
            values[form.Field("TextBoxFunctionName")] = "SwitchOff";
            values[form.Field("Prg")] = "RelaisOn \"SampleRelais\"";
            await form.PostAsync(values, form.Field("ButtonSave$ImageButton"));

            form = await WebForm.OpenAsync(_site.NewClient(), Edit + "?function=edit&name=SwitchOff");
            Assert.Contains("&lt;", Regex.Match(form.Body, "<textarea[^>]*name=\"TextBoxHttpUrl\".*?</textarea>", RegexOptions.Singleline).Value);
            values = BrowserFields(form.Body);
            values[form.Field("Prg")] = "RelaisOff \"SampleRelais\"";
            await form.PostAsync(values, form.Field("ButtonSave$ImageButton"));

            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            Assert.Equal("RelaisOff \"SampleRelais\"", Read("Controls/Functions/Functions/SwitchOff", "Prg"));

            form = await WebForm.OpenAsync(_site.NewClient(), Edit + "?function=edit&name=SwitchOff");
            values = BrowserFields(form.Body);
            values[form.Field("TextBoxFunctionName")] = string.Empty;
            values[form.Field("Prg")] = "x = 1";
            await form.PostAsync(values, form.Field("ButtonSave$ImageButton"));
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Equal("RelaisOff \"SampleRelais\"", Read("Controls/Functions/Functions/SwitchOff", "Prg"));
        }

        [Fact]
        public async Task TheNetworkUpdateButtonAnswersWithTheAdaptersResult()
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), "Panels/Computer/Assistants/System/SystemConfig.aspx");
            string button = Regex.Match(form.Body, "name=\"(updateButton_[^\"]*)\\$ImageButton\"").Groups[1].Value;
            Assert.NotEqual(string.Empty, button);

            await form.PostAsync(new Dictionary<string, string>(), button + "$ImageButton");

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            // The adapter is changed through Windows (WMI), which Mono does not have: the page says so.
            Assert.Contains("alert('The settings of ", form.Body);
        }

        [Fact]
        public async Task TheMediaPagesOpenAfterTheMainStoresFolderIsSet()
        {
            string first = Path.GetFullPath(Path.Combine(_site.DataRoot, "..", "Music1"));
            string second = Path.GetFullPath(Path.Combine(_site.DataRoot, "..", "Music2"));
            Directory.CreateDirectory(first);
            Directory.CreateDirectory(second);
            WebForm store = await WebForm.OpenAsync(_site.NewClient(), "Panels/Computer/Media/Config/PopUpNewMediaStore.aspx?postbackid=x");
            await store.PostAsync(new Dictionary<string, string> { [store.Field("TextBoxName")] = "Store", [store.Field("TextBoxMusicFilePath")] = first }, store.Field("ButtonSave$ImageButton"));

            foreach (string folder in new[] { first, second, Path.Combine(second, "Nowhere") })
            {
                Assert.Equal(HttpStatusCode.OK, (await _site.NewClient().GetAsync("Panels/Computer/Media/ShowMedia.aspx?mediatube=Living")).StatusCode);
                WebForm form = await WebForm.OpenAsync(_site.NewClient(), "Panels/Computer/Media/Config/ConfigMediaTube.aspx?entryname=Living");
                var values = BrowserFields(form.Body);
                values[form.Field("MediaStore_Main$ConfigRowMediaStore$ctl00$ConfigSubRowFilePath$ctl00$TextBoxFilePath")] = folder;
                await form.PostAsync(values, form.Field("ConfigTabMediaStores$ButtonSave1$ImageButton"));
                Assert.True(form.Response.StatusCode == HttpStatusCode.OK, form.Response.Headers.Location + form.Body);

                HttpResponseMessage media = await _site.NewClient().GetAsync("Panels/Computer/Media/ShowMedia.aspx?mediatube=Living");
                Assert.Equal(HttpStatusCode.OK, media.StatusCode);
                HttpResponseMessage playlists = await _site.NewClient().GetAsync("Panels/Computer/Media/PopUpPlaylist.aspx?mediatube=Living");
                Assert.Equal(HttpStatusCode.OK, playlists.StatusCode);
            }
            // A folder that does not exist is not taken.
            Assert.Equal(second, Read("Controls/MediaServices/MediaStores/_Main", "FilePath"));
        }

        [Fact]
        public async Task MeterValuesAddedByHandOneAfterAnotherAreKept()
        {
            const string Metering = "Panels/Computer/Assistants/Metering/ConfigMetering.aspx";
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Metering);
            await form.PostAsync(new Dictionary<string, string> { [Regex.Match(form.Body, "name=\"([^\"]*HeatingTab\\$[^\"]*TextBoxName)\"").Groups[1].Value] = "Radiator" },
                Regex.Match(form.Body, "name=\"([^\"]*HeatingTab\\$[^\"]*ButtonCreateMetering)\\$ImageButton\"").Groups[1].Value + "$ImageButton");
            Assert.Equal(HttpStatusCode.Found, form.Response.StatusCode);

            foreach (string value in new[] { "100.5", "101.25", null })
            {
                form = await WebForm.OpenAsync(_site.NewClient(), Metering + "?selectedTab=2");
                await form.PostAsync(new Dictionary<string, string>(), Regex.Match(form.Body, "Radiator.*?name=\"([^\"]*HeatingTab\\$[^\"]*AddValueManualy\\$ImageButton)\"", RegexOptions.Singleline).Groups[1].Value);
                await form.PostAsync(new Dictionary<string, string>
                {
                    [form.Field("PopUpManualEntry$InputTextbox")] = value ?? "7",
                    [form.Field("PopUpManualEntry$SelectButtons$Selected")] = value == null ? string.Empty : "CONSUMPTION",
                }, form.Field("PopUpManualEntry$Save$ImageButton"));
                Assert.True(form.Response.StatusCode == HttpStatusCode.OK, form.Response.Headers.Location + form.Body);
            }

            // The value without its kind is refused (an alert); both others are in the last hour's history.
            Assert.Contains("altavioAlert(", form.Body);
            Assert.Equal("101.25", Read("Sensors/Meters/Radiator/Consumption", "ActValue"));
            string hour = Read("Sensors/Meters/Radiator/Consumption/History", "InP1h");
            Assert.Contains(";100.5", hour);
            Assert.Contains(";101.25", hour);
        }

        /// <summary>
        /// The start page's main page, as the site's start (PC/Default.aspx) leads to it.
        /// </summary>
        private async Task<string> MainPage()
        {
            HttpClient client = _site.NewClient();
            HttpResponseMessage start = await client.GetAsync("PC/Default.aspx");
            // The first request of a session reloads the page once.
            await client.GetAsync(start.Headers.Location);
            return await client.GetStringAsync(start.Headers.Location);
        }

        [Fact]
        public async Task RaisingAMapsOrTheMapTabsRightClosesThem()
        {
            const string Rights = "Panels/Computer/Assistants/Security/ConfigUserLevels.aspx";
            Assert.Contains("ShowMap.aspx?map=SampleMap", await MainPage());
            try
            {
                WebForm form = await WebForm.OpenAsync(_site.NewClient(), Rights);
                Assert.Contains(">CallFunction_Status</span>", form.Body);
                await form.PostAsync(new Dictionary<string, string>(), form.Field("MapsShowSampleMap$ConfigRow$ctl00$SecurityLevelControl$ButtonLevel3$ImageButton"));
                Assert.Equal("3", Read("System/Security/UserRights", "Maps_ShowSampleMap"));
                string main = await MainPage();
                Assert.DoesNotContain("ShowMap.aspx?map=SampleMap", main);
                Assert.Contains("MainMenuElement_Topo", main);

                string row = Regex.Match(form.Body, "id=\"([^\"]*)_ConfigRow_TdTitle\"><span[^>]*>TopLevel_Map</span>").Groups[1].Value;
                await form.PostAsync(new Dictionary<string, string>(), row.Replace('_', '$') + "$ConfigRow$ctl00$SecurityLevelControl$ButtonLevel2$ImageButton");
                Assert.Equal("2", Read("System/Security/UserRights", "TopLevel_Map"));
                Assert.DoesNotContain("MainMenuElement_Topo", await MainPage());
            }
            finally
            {
                // The site is shared by the tests: the levels set here would close the map to them.
                _site.DeleteProperty("System/Security/UserRights", "Maps_ShowSampleMap");
                _site.DeleteProperty("System/Security/UserRights", "TopLevel_Map");
            }
        }
    }
}
