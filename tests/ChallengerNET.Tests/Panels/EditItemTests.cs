using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Panels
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

        /// <summary>Puts a new element of the given kind on a panel through PopUpNewPanelElement and opens it in EditItem.</summary>
        private async Task<WebForm> OpenNewElement(HttpClient client, string panel, string guid, string kind)
        {
            Directory.CreateDirectory(Path.Combine(_site.DataRoot, "Panels", "PC_Web", panel, "Objects"));
            string query = "Panel=" + WebUtility.UrlEncode(panel) + "&guid=" + WebUtility.UrlEncode(guid);
            WebForm popUp = await WebForm.OpenAsync(client, "Panels/Computer/Panel/PopUpNewPanelElement.aspx?" + query + "&x=30&y=40");
            await popUp.PostAsync(new Dictionary<string, string>(), popUp.Field("$" + kind + "$ImageButton"));
            Assert.Equal("\"" + kind + "\"", Read(Element(panel, guid), "Type"));
            // The query ShowPanel's edit mode sends.
            WebForm form = await WebForm.OpenAsync(client, "Panels/Computer/Panel/EditItem.aspx?ObjectType=Objects&" + query);
            Assert.True(form.Response.StatusCode == HttpStatusCode.OK, form.Body);
            return form;
        }

        /// <summary>
        /// The values a browser sends with the form that WebForm leaves out: its text areas (the program editors), without
        /// the line break and the indent Mono's writer puts before a text area's text.
        /// </summary>
        private static Dictionary<string, string> TextAreas(WebForm form)
        {
            var values = new Dictionary<string, string>();
            foreach (Match area in Regex.Matches(form.Body, "<textarea[^>]*name=\"([^\"]*)\"[^>]*>(.*?)</textarea>", RegexOptions.Singleline))
            {
                values[area.Groups[1].Value] = WebUtility.HtmlDecode(area.Groups[2].Value.TrimStart('\r', '\n', '\t'));
            }
            return values;
        }

        [Fact]
        public async Task AButtonsChangedPositionSizeAndFontSizeAreSavedInItsNode()
        {
            WebForm form = await OpenNewElement(_site.NewClient(), "Hallway", "Hall light", "Button");
            Assert.Contains("value=\"30\"", form.Body);
            string text = Read(Element("Hallway", "Hall light"), "Text");

            await form.PostAsync(new Dictionary<string, string>(TextAreas(form))
            {
                [form.Field("TextBoxPosX")] = "120",
                [form.Field("TextBoxPosY")] = "64",
                [form.Field("WidthTextbox")] = "90",
                [form.Field("ButtonSizeTextbox")] = "14",
            }, form.Field("GeneralTab$ConfigTabCommon$ButtonSave1$ImageButton"));

            // Saving goes back to the panel in edit mode (Master.Back()).
            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            Assert.Contains("ShowPanel.aspx", form.Response.Headers.Location.ToString());
            string element = Element("Hallway", "Hall light");
            Assert.Equal("120px", Read(element, "PosX"));
            Assert.Equal("64px", Read(element, "PosY"));
            Assert.Equal("90", Read(Path.Combine(element, "Style"), "ButtonWidth"));
            Assert.Equal("14", Read(Path.Combine(element, "Style"), "ButtonFontSize"));
            Assert.Equal(text, Read(element, "Text"));
        }

        [Fact]
        public async Task ALabelShowsOnlyItsOwnTabsAndSavesItsTextAndAlignment()
        {
            WebForm form = await OpenNewElement(_site.NewClient(), "Hallway", "Hall label", "Label");
            Assert.DoesNotContain("ButtonSizeTextbox", form.Body);
            Assert.DoesNotContain("TextBoxSliderMinValue", form.Body);

            Dictionary<string, string> values = TextAreas(form);
            values[form.Field("PrgText$Prg")] = "\"Welcome\"";
            values[form.Field("DropDownAllignment")] = "2";
            values[form.Field("FontSizeTextBox")] = "18";
            await form.PostAsync(values, form.Field("GeneralTab$ConfigTabCommon$ButtonSave1$ImageButton"));

            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            string element = Element("Hallway", "Hall label");
            Assert.Equal("\"Welcome\"", Read(element, "Text"));
            Assert.Equal("2", Read(Path.Combine(element, "Style"), "LabelAlignment"));
            Assert.Equal("18", Read(Path.Combine(element, "Style"), "LabelFontSize"));
        }

        [Fact]
        public async Task DeletingTheElementInItsCommonTabRemovesItsNode()
        {
            WebForm form = await OpenNewElement(_site.NewClient(), "Hallway", "Hall frame", "Frame");

            await form.PostAsync(TextAreas(form), form.Field("ButtonDeleteNode$ImageButton"));

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.False(Directory.Exists(Element("Hallway", "Hall frame")));
        }

        [Fact]
        public async Task AnElementOutsideThePanelsObjectsIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Panel/EditItem.aspx?ObjectType=Objects&Panel=Hallway&guid=..%2F..%2F..%2FActors");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Contains("GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
