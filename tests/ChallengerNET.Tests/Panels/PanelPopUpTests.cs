using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Panels
{
    /// <summary>
    /// Making and setting up visualisation panels in the served site: ~/Panels/Computer/Panel/PopUpNewPanel.aspx
    /// makes a panel in the data root that ShowPanel then shows, PopUpNewPanelElement puts a new element on it,
    /// SetPanelSettings saves the panel's settings.
    /// </summary>
    [Collection("Site")]
    public class PanelPopUpTests
    {
        private readonly SiteFixture _site;

        public PanelPopUpTests(SiteFixture site)
        {
            _site = site;
        }

        private string PanelPath(string panel)
        {
            return Path.Combine(_site.DataRoot, "Panels", "PC_Web", panel);
        }

        private static string Read(string folder, string name)
        {
            return File.ReadAllText(Path.Combine(folder, name + ".txt")).Trim('\uFEFF', '\r', '\n');
        }

        [Fact]
        public async Task ANewPanelLandsInTheDataRootAndShows()
        {
            HttpClient client = _site.NewClient();
            WebForm form = await WebForm.OpenAsync(client, "Panels/Computer/Panel/PopUpNewPanel.aspx");
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);

            await form.PostAsync(new Dictionary<string, string> { [form.Field("TextBoxPanelName")] = "Storeroom", [form.Field("TextBoxDescription")] = "Cellar panel" }, form.Field("ButtonSave$ImageButton"));

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Equal("Cellar panel", Read(PanelPath("Storeroom"), "Description"));
            Assert.True(Directory.Exists(Path.Combine(PanelPath("Storeroom"), "Objects")));
            HttpResponseMessage shown = await client.GetAsync("Panels/Computer/Panel/ShowPanel.aspx?Panel=Storeroom");
            Assert.Equal(HttpStatusCode.OK, shown.StatusCode);
        }

        [Fact]
        public async Task ANewPanelUnderTheNameOfOneThatExistsIsRefused()
        {
            _site.WriteProperty("Panels/PC_Web/Attic", "Description", "Attic");
            HttpClient client = _site.NewClient();
            WebForm form = await WebForm.OpenAsync(client, "Panels/Computer/Panel/PopUpNewPanel.aspx");

            await form.PostAsync(new Dictionary<string, string> { [form.Field("TextBoxPanelName")] = "Attic", [form.Field("TextBoxDescription")] = "Other" }, form.Field("ButtonSave$ImageButton"));

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Equal("Attic", Read(PanelPath("Attic"), "Description"));
        }
            [Fact]
        public async Task ANewElementPutOnAPanelLandsInItsObjects()
        {
            Directory.CreateDirectory(Path.Combine(PanelPath("Porch"), "Objects"));
            HttpClient client = _site.NewClient();
            WebForm form = await WebForm.OpenAsync(client, "Panels/Computer/Panel/PopUpNewPanelElement.aspx?Panel=Porch&guid=Porch%20light&x=30&y=40.5");
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);

            await form.PostAsync(new Dictionary<string, string>(), form.Field("$Button$ImageButton"));

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            string element = Path.Combine(PanelPath("Porch"), "Objects", "Porch light");
            Assert.Equal("\"Button\"", Read(element, "Type"));
            Assert.Equal("30px", Read(element, "PosX"));
            Assert.Equal("40px", Read(element, "PosY"));
            Assert.Equal("True", Read(element, "EasyMode"));
            string shown = await client.GetStringAsync("Panels/Computer/Panel/ShowPanel.aspx?Panel=Porch");
            Assert.Contains("data-entryname=\"Porch light\"", shown);
        }

        [Fact]
        public async Task AnElementOutsideThePanelIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Panel/PopUpNewPanelElement.aspx?Panel=Porch&guid=..%2F..%2FOther&x=1&y=1");

            Assert.NotEqual(HttpStatusCode.OK, response.StatusCode);
        }

        [Fact]
        public async Task ThePanelSettingsAreSaved()
        {
            _site.WriteProperty("Panels/PC_Web/Garage", "Description", "Garage");
            HttpClient client = _site.NewClient();
            WebForm form = await WebForm.OpenAsync(client, "Panels/Computer/Panel/SetPanelSettings.aspx?Panel=Garage");
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Contains("value=\"Garage\"", form.Body);

            await form.PostAsync(new Dictionary<string, string>
            {
                [form.Field("TextBoxDescription")] = "Garage and drive",
                [form.Field("TextBoxRefreshInMs")] = "5000",
                [form.Field("CheckBoxDisableForPDA")] = "on",
            }, form.Field("ButtonSave1$ImageButton"));

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Equal("Garage and drive", Read(PanelPath("Garage"), "Description"));
            Assert.Equal("5000", Read(PanelPath("Garage"), "PanelRefreshInMs"));
            Assert.Equal("False", Read(PanelPath("Garage"), "DisplayOnPDA"));
        }
    }
}
