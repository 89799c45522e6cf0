using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.W3g;
using Xunit;

namespace ChallengerNET.Tests.W3h
{
    /// <summary>
    /// Editing a panel element in the served site: an element put on a panel by PopUpNewPanelElement is opened in
    /// ~/Panels/Computer/Panel/EditItem.aspx with the query ShowPanel's edit mode sends, and what is saved lands in
    /// the element's node.
    /// </summary>
    [Collection("Site")]
    public class EditItemTests
    {
        private readonly SiteFixture _site;

        public EditItemTests(SiteFixture site)
        {
            _site = site;
        }

        private string Element(string panel, string guid)
        {
            return Path.Combine(_site.DataRoot, "Panels", "PC_Web", panel, "Objects", guid);
        }

        private static string Read(string folder, string name)
        {
            return File.ReadAllText(Path.Combine(folder, name + ".txt")).Trim('\uFEFF', '\r', '\n');
        }

        [Fact]
        public async Task AButtonsChangedPositionSizeAndFontSizeAreSavedInItsNode()
        {
            Directory.CreateDirectory(Path.Combine(_site.DataRoot, "Panels", "PC_Web", "W3h Hall", "Objects"));
            HttpClient client = _site.NewClient();
            WebForm popUp = await WebForm.OpenAsync(client, "Panels/Computer/Panel/PopUpNewPanelElement.aspx?Panel=W3h%20Hall&guid=Hall%20light&x=30&y=40");
            await popUp.PostAsync(new Dictionary<string, string>(), popUp.Field("$Button$ImageButton"));
            Assert.Equal("\"Button\"", Read(Element("W3h Hall", "Hall light"), "Type"));

            WebForm form = await WebForm.OpenAsync(client, "Panels/Computer/Panel/EditItem.aspx?ObjectType=Objects&Panel=W3h%20Hall&guid=Hall%20light");
            Assert.True(form.Response.StatusCode == HttpStatusCode.OK, form.Body);
            Assert.Contains("value=\"30\"", form.Body);

            await form.PostAsync(new Dictionary<string, string>
            {
                [form.Field("TextBoxPosX")] = "120",
                [form.Field("TextBoxPosY")] = "64",
                [form.Field("WidthTextbox")] = "90",
                [form.Field("ButtonSizeTextbox")] = "14",
            }, form.Field("GeneralTab$ConfigTabCommon$ButtonSave1$ImageButton"));

            // Saving goes back to the panel in edit mode (Master.Back()).
            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            Assert.Contains("ShowPanel.aspx", form.Response.Headers.Location.ToString());
            string element = Element("W3h Hall", "Hall light");
            Assert.Equal("120px", Read(element, "PosX"));
            Assert.Equal("64px", Read(element, "PosY"));
            Assert.Equal("90", Read(Path.Combine(element, "Style"), "ButtonWidth"));
            Assert.Equal("14", Read(Path.Combine(element, "Style"), "ButtonFontSize"));
        }

        [Fact]
        public async Task AnElementOutsideThePanelsObjectsIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Panel/EditItem.aspx?ObjectType=Objects&Panel=W3h%20Hall&guid=..%2F..%2F..%2FActors");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Contains("GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
