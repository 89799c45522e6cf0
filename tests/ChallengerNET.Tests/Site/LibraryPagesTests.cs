using System;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Site
{
    /// <summary>
    /// First-commit pages brought into the build, reached as the site links them:
    /// the document and icon handlers of ~/_Library (105's File.aspx, 078's MapElement.aspx), the
    /// icon pop-up (022) and the insert page's cello card (008's CelloCard.PositionAndBackAds).
    /// </summary>
    [Collection("Site")]
    public class LibraryPagesTests
    {
        private const string ConfigDimmer = "Panels/Computer/Assistants/SetDimmer/ConfigDimmer.aspx?entryname=SampleDimmer";

        private readonly SiteFixture _site;

        public LibraryPagesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheCommonTabsDocumentLinkServesTheTemplatesDocument()
        {
            // The dimmer made from a template whose documents the common tab lists (the templates folder beside the data
            // root; a template of its own, as the other tests make nodes from the shipped ones).
            string docs = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "Templates", "Actors.Dimmer.Documented", "$DocsAndTools");
            Directory.CreateDirectory(docs);
            File.WriteAllText(Path.Combine(docs, "Manual.txt"), "How to wire the dimmer");
            _site.WriteProperty("Actors/Dimmer/SampleDimmer", "Template", "Actors.Dimmer.Documented");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(ConfigDimmer);

            string link = WebUtility.HtmlDecode(Regex.Match(page, "/Visi2/_Library/File\\.aspx\\?File=[^\"']*Manual\\.txt").Value);
            Assert.NotEqual(string.Empty, link);
            HttpResponseMessage response = await client.GetAsync(link.Substring("/Visi2/".Length));

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("How to wire the dimmer", (await response.Content.ReadAsStringAsync()).Trim());
        }

        [Fact]
        public async Task TheDocumentPageRefusesAFileOutsideTheLibraryFolders()
        {
            // A file of the data root outside Procs, XFonts, HouseEnd and BlockFiles is not served.
            HttpResponseMessage response = await _site.NewClient().GetAsync("_Library/File.aspx?File="
                + WebUtility.UrlEncode(Path.Combine(_site.DataRoot, "Actors", "Dimmer", "SampleDimmer", "Description.txt")));

            Assert.NotEqual(HttpStatusCode.OK, response.StatusCode);
        }

        [Fact]
        public async Task TheDocumentPageServesOnlyTheLibraryFolderItselfNotOneWhoseNameBeginsLikeIt()
        {
            // Procs is a library folder; ProcsOld only begins with its name.
            foreach (string folder in new[] { "Procs", "ProcsOld" })
            {
                Directory.CreateDirectory(Path.Combine(_site.DataRoot, folder));
                File.WriteAllText(Path.Combine(_site.DataRoot, folder, "Notes.txt"), "Notes of " + folder);
            }

            HttpResponseMessage library = await _site.NewClient().GetAsync("_Library/File.aspx?File="
                + WebUtility.UrlEncode(Path.Combine(_site.DataRoot, "Procs", "Notes.txt")));
            HttpResponseMessage other = await _site.NewClient().GetAsync("_Library/File.aspx?File="
                + WebUtility.UrlEncode(Path.Combine(_site.DataRoot, "ProcsOld", "Notes.txt")));

            Assert.Equal(HttpStatusCode.OK, library.StatusCode);
            Assert.Equal("Notes of Procs", (await library.Content.ReadAsStringAsync()).Trim());
            Assert.NotEqual(HttpStatusCode.OK, other.StatusCode);
        }

        [Fact]
        public async Task TheVisualisationTabsPreviewIsDrawnByTheIconHandler()
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(ConfigDimmer);

            string icon = WebUtility.HtmlDecode(Regex.Match(page, "/Visi2/_Library/MapElement\\.aspx\\?type=dimmer&(amp;)?smarticon=light[^\"']*").Value);
            Assert.NotEqual(string.Empty, icon);
            byte[] png = await client.GetByteArrayAsync(icon.Substring("/Visi2/".Length));

            // The light symbol's size (32 x 32), not the 150 x 32 picture the handler draws an error on.
            Assert.Equal(0x89, png[0]);
            Assert.Equal(32, (png[18] << 8) | png[19]);
        }

        [Fact]
        public async Task TheIconPopUpListsTheHousesIcons()
        {
            string icons = Path.Combine(_site.DataRoot, "Ressources", "Icons");
            Directory.CreateDirectory(icons);
            File.WriteAllBytes(Path.Combine(icons, "lamp.png"), new byte[] { 0x89, 0x50, 0x4E, 0x47 });

            string page = await _site.NewClient().GetStringAsync("Panels/Computer/Assistants/Common/PopUpChooseIcon.aspx?housebase=.");

            Assert.Contains("addImage('lamp.png_big'", page);
        }

        [Fact]
        public async Task TheCelloCardLeadsToTheCelloAssistantAndBack()
        {
            string page = await _site.NewClient().GetStringAsync("Panels/Computer/Assistants/InsertElement/InsertNewElements.aspx?Map=Kitchen");

            Assert.Contains("CelloPage.aspx?Map=Kitchen&amp;BackAds=", page);
        }
    }
}
