using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// An identity of its own (Controls/Identity/Identities/Ann): the token page's start, clicked
    /// in the browser, starts the page's polling of the reader; saving the identity keeps its days
    /// and hours as set.
    /// </summary>
    [Collection("Site")]
    public class IdentityTokenTests
    {
        private const string Identity = "Controls/Identity/Identities/Ann";
        private const string Folder = "Panels/Computer/Assistants/IdentityManagement/";
        private readonly SiteFixture _site;

        public IdentityTokenTests(SiteFixture site)
        {
            _site = site;
            _site.WriteProperty(Identity, "Name", "Ann");
        }

        private string IdentityPath
        {
            get { return WebUtility.UrlEncode(Path.Combine(_site.DataRoot, Identity)); }
        }

        private string Read(string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, Identity, name + ".txt")).TrimStart('\uFEFF');
        }

        [Fact]
        public async Task StartingAnEnrollmentStartsThePagesPolling()
        {
            _site.WriteProperty("Sensors/Reader/Front gate", "Description", "Front gate");
            HttpClient client = _site.NewClient();
            Scenes.WebForm page = await Scenes.WebForm.OpenAsync(client, Folder + "ConfigToken.aspx?Identity=" + IdentityPath + "&ID=Ann&Token=new&TokenName=Key");
            string start = page.Field("ButtonStart$ImageButton");
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");

            // As the browser sends the click inside the token tab's update panel.
            await page.ClickAsync(start, new Dictionary<string, string>
            {
                ["ctl00$MainScriptManager"] = start.Substring(0, start.IndexOf("ctl01$")) + "UpdatePanelMain|" + start,
                [page.Field("ReaderDropdown")] = "Front gate"
            });

            Assert.Matches("Sys.UI._Timer.*\"enabled\":true", page.Html);
        }

        [Fact]
        public async Task SavingTheIdentityKeepsItsDaysAndHours()
        {
            _site.WriteProperty(Identity, "AllowedDays", "135");
            _site.WriteProperty(Identity, "AllowedHours", "ijx");
            Scenes.WebForm page = await Scenes.WebForm.OpenAsync(_site.NewClient(), Folder + "ConfigIdentity.aspx?Identity=" + IdentityPath);

            await page.ClickAsync(page.Field("EditIdentityTab$ButtonSave1$ImageButton"));

            // Written anew in the order the page keeps them (Monday first, hours from the last).
            Assert.Equal("135", string.Concat(Read("AllowedDays").OrderBy(c => c)));
            Assert.Equal("ijx", string.Concat(Read("AllowedHours").OrderBy(c => c)));
        }
    }
}
