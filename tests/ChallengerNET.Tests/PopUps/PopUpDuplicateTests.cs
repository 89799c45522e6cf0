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
    /// The duplicate pop-up ~/Panels/Computer/Assistants/Common/PopUpDuplicate.aspx (174), opened with
    /// the query the configuration tabs send (path of the node).
    /// </summary>
    [Collection("Site")]
    public class PopUpDuplicateTests
    {
        private readonly SiteFixture _site;

        public PopUpDuplicateTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task DuplicatingCopiesTheNodeBesideIt()
        {
            _site.WriteProperty(Path.Combine("Actors", "Relais", "Garage light"), "Description", "Garage light");
            string node = Path.Combine(_site.DataRoot, "Actors", "Relais", "Garage light");

            HttpResponseMessage response = await PostDuplicate(node, "Garage lamp");

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.True(Directory.Exists(node));
            Assert.True(Directory.Exists(Path.Combine(Path.GetDirectoryName(node), "Garage lamp")));
        }

        [Fact]
        public async Task AFolderOutsideTheDataRootIsNotDuplicated()
        {
            string folder = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "Folder to copy");
            Directory.CreateDirectory(folder);

            await PostDuplicate(folder, "Copied folder");

            Assert.False(Directory.Exists(Path.Combine(Path.GetDirectoryName(folder), "Copied folder")));
        }

        /// <summary>
        /// Opens the pop-up for the node and posts it back with the copy's name and a click on Duplicate.
        /// </summary>
        private async Task<HttpResponseMessage> PostDuplicate(string node, string newName)
        {
            string url = "Panels/Computer/Assistants/Common/PopUpDuplicate.aspx?path=" + WebUtility.UrlEncode(node);
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(url)).Content.ReadAsStringAsync();
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
                [Regex.Match(page, "name=\"([^\"]*TextBoxNewName)\"").Groups[1].Value] = newName,
                ["ctl00$content$ButtonDuplicate$ImageButton.x"] = "5",
                ["ctl00$content$ButtonDuplicate$ImageButton.y"] = "5",
            };
            return await client.PostAsync(url, new FormUrlEncodedContent(form));
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
