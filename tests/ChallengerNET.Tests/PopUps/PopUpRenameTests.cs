using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.PopUps
{
    /// <summary>
    /// The rename pop-up ~/Panels/Computer/Assistants/Common/PopUpRename.aspx (174), opened with the
    /// query the configuration tabs send (path of the node).
    /// </summary>
    [Collection("Site")]
    public class PopUpRenameTests
    {
        private readonly SiteFixture _site;

        public PopUpRenameTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task RenamingMovesTheNodeAndClosesThePopUp()
        {
            string node = NewRelais("Cellar light");

            string answer = await Rename(node, "Basement light");

            Assert.False(Directory.Exists(node));
            Assert.True(Directory.Exists(Path.Combine(Path.GetDirectoryName(node), "Basement light")));
            Assert.Contains("parent.hidePopUp();Sys.Application.initialize", answer.Replace("\r", string.Empty).Replace("\n", string.Empty));
        }

        [Fact]
        public async Task AnEmptyNameIsRefused()
        {
            string node = NewRelais("Attic light");

            string answer = await Rename(node, string.Empty);

            Assert.True(Directory.Exists(node));
            // The validator shows (it is hidden while the input is valid) and the pop-up stays open.
            Assert.Matches("<span id=\"[^\"]*cusCustom\" style=\"color:Red;\">", answer);
            Assert.DoesNotContain("parent.hidePopUp();Sys.Application", answer);
        }

        [Fact]
        public async Task ANameThatIsTakenIsRefused()
        {
            string node = NewRelais("Porch light");
            NewRelais("Porch lamp");

            await Rename(node, "Porch lamp");

            Assert.True(Directory.Exists(node));
        }

        [Fact]
        public async Task AFolderOutsideTheDataRootIsNotRenamed()
        {
            string folder = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "Outside folder");
            Directory.CreateDirectory(folder);

            HttpResponseMessage response = await PostRename(folder, "Renamed folder");

            Assert.True(Directory.Exists(folder));
            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        private string NewRelais(string name)
        {
            _site.WriteProperty(Path.Combine("Actors", "Relais", name), "Description", name);
            return Path.Combine(_site.DataRoot, "Actors", "Relais", name);
        }

        private async Task<string> Rename(string node, string newName)
        {
            HttpResponseMessage response = await PostRename(node, newName);
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            return await response.Content.ReadAsStringAsync();
        }

        /// <summary>
        /// Opens the pop-up for the node and posts it back with the new name and a click on Rename.
        /// </summary>
        private async Task<HttpResponseMessage> PostRename(string node, string newName)
        {
            string url = "Panels/Computer/Assistants/Common/PopUpRename.aspx?path=" + WebUtility.UrlEncode(node);
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(url)).Content.ReadAsStringAsync();
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
                [Regex.Match(page, "name=\"([^\"]*TextBoxNewName)\"").Groups[1].Value] = newName,
                ["ctl00$content$ButtonRename$ImageButton.x"] = "5",
                ["ctl00$content$ButtonRename$ImageButton.y"] = "5",
            };
            return await client.PostAsync(url, new FormUrlEncodedContent(form));
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
