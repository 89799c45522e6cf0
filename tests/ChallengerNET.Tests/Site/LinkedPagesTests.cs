using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Site
{
    /// <summary>
    /// Pages the built pages send the user to answer themselves: the mobile dashboard, the
    /// relay's configuration (the relay pop-up's configuration button) and the video pop-up's configuration button.
    /// </summary>
    [Collection("Site")]
    public class LinkedPagesTests
    {
        private const string Assistants = "Panels/Computer/Assistants/";

        private readonly SiteFixture _site;

        public LinkedPagesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheMobileDashboardFramesTheDashboard()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("mobile/Dashboard.aspx");
            string page = await response.Content.ReadAsStringAsync();

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("src=\"/Visi2/Panels/Computer/Dashboard/Dashboard.aspx\"", page);
        }

        [Fact]
        public async Task TheRelaysConfigurationSavesItsName()
        {
            string url = await ConfigLink(Assistants + "SetRelais/PopUpRelais.aspx?path=" + WebUtility.UrlEncode("\\Actors\\Relais\\SampleRelais"));
            Assert.StartsWith("/Visi2/Panels/Computer/Assistants/SetRelais/ConfigRelais.aspx?entryname=SampleRelais", url);

            await Devices.ConfigPage.SaveName(_site, url, "Hall light");

            Assert.Equal("Hall light", Devices.ConfigPage.Read(_site, "Actors/Relais/SampleRelais", "Description"));
        }

        [Fact]
        public async Task TheVideoPopUpsConfigurationOpensTheConsumer()
        {
            _site.WriteProperty("Actors/MediaConsumer/Projector", "Description", "Projector");
            _site.WriteProperty("Actors/MediaConsumer/Projector/Sources/Door", "Description", "Door camera");
            string url = await ConfigLink(Assistants + "SetVideo/PopUpVideo.aspx?path=" + WebUtility.UrlEncode("\\Actors\\MediaConsumer\\Projector"));

            HttpResponseMessage response = await _site.NewClient().GetAsync(url);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("Projector", await response.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task AnEasyModeElementIsSetUpInTheAssistedEditor()
        {
            Directory.CreateDirectory(Path.Combine(_site.DataRoot, "Panels", "PC_Web", "Lounge", "Objects"));
            HttpClient client = _site.NewClient();
            Scenes.WebForm form = await Scenes.WebForm.OpenAsync(client, "Panels/Computer/Panel/PopUpNewPanelElement.aspx?Panel=Lounge&guid=Lamp&x=30&y=40");
            await form.ClickAsync(form.Field("$Button$ImageButton"));
            // The new element in easy mode opens the assisted editor in the panel's pop-up (ShowPanel, in this folder).
            Match link = Regex.Match(form.Html, "showMainPopUp\\('([^']*)'");
            Assert.True(link.Success, form.Html);
            var editor = new Uri(new Uri(client.BaseAddress, "Panels/Computer/Panel/ShowPanel.aspx"), link.Groups[1].Value);

            form = await Scenes.WebForm.OpenAsync(client, editor.PathAndQuery);
            string type = form.Field("DropDownTypes");
            await form.PostAsync(new Dictionary<string, string> { ["__EVENTTARGET"] = type, [type] = "Relais" });
            string who = form.Field("DropDownWho");
            await form.PostAsync(new Dictionary<string, string> { ["__EVENTTARGET"] = who, [type] = "Relais", [who] = "SampleRelais" });
            await form.ClickAsync(form.Field("ButtonSave$ImageButton"), new Dictionary<string, string>
            {
                ["__EVENTTARGET"] = string.Empty,
                [type] = "Relais",
                [who] = "SampleRelais",
                [form.Field("DropDownWhat")] = "ToggleRelais %device%",
                [form.Field("TextBoxText")] = "Hall",
                [form.Field("FontTypeDropDown")] = "\"robotolight\"",
            });

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Equal("ToggleRelais \"SampleRelais\"", Devices.ConfigPage.Read(_site, "Panels/PC_Web/Lounge/Objects/Lamp", "PrgClick"));
            Assert.Equal("\"Hall\"", Devices.ConfigPage.Read(_site, "Panels/PC_Web/Lounge/Objects/Lamp", "Text"));
        }

        /// <summary>
        /// Clicks the pop-up's configuration button and gives the address it sends the shell's frame to.
        /// </summary>
        private async Task<string> ConfigLink(string popUp)
        {
            Scenes.WebForm form = await Scenes.WebForm.OpenAsync(_site.NewClient(), popUp);
            await form.ClickAsync(form.Field("ButtonCfg$ImageButton"));
            Match link = Regex.Match(form.Html, "top\\.setUrlOfCurrentIframe\\('([^']*)'\\)");
            Assert.True(link.Success, form.Html);
            return link.Groups[1].Value;
        }
    }
}
