using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// Identities and their tokens (~/Panels/Computer/Assistants/IdentityManagement/): identities
    /// are kept under Controls/Identity/Identities of the data root.
    /// </summary>
    [Collection("Site")]
    public class IdentityTests
    {
        private const string Identities = "Panels/Computer/Assistants/IdentityManagement/Identities.aspx";
        private const string Categories = "Panels/Computer/Assistants/IdentityManagement/ConfigCategories.aspx";
        private const string ConfigIdentity = "Panels/Computer/Assistants/IdentityManagement/ConfigIdentity.aspx?Identity=";
        private const string Sample = "Controls/Identity/Identities/ID000000001";
        private readonly SiteFixture _site;

        public IdentityTests(SiteFixture site)
        {
            _site = site;
        }

        private string IdentityNamed(string name)
        {
            string folder = Path.Combine(_site.DataRoot, "Controls", "Identity", "Identities");
            return Directory.Exists(folder)
                ? Directory.GetDirectories(folder).FirstOrDefault(d => File.Exists(Path.Combine(d, "Name.txt")) && File.ReadAllText(Path.Combine(d, "Name.txt")).TrimStart('\uFEFF') == name)
                : null;
        }

        [Fact]
        public async Task ANewIdentityLandsInTheDataRootAndIsListed()
        {
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync(Identities);
            await form.ClickAsync("ButtonNewIdentity");
            await form.ClickAsync("PopUpNewIdentity$SaveClicked", new Dictionary<string, string> { ["PopUpNewIdentity$InputTextbox"] = "Alice" });

            Assert.NotNull(IdentityNamed("Alice"));
            await form.GetAsync(Identities);
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Contains(">Alice<", form.Body);
        }

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).TrimStart('\uFEFF') : string.Empty;
        }

        [Fact]
        public async Task ANewCategoryIsStoredAndListedAndTheSameKeyTwiceIsRefused()
        {
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync(Categories);
            await form.ClickAsync("NewEntry", new Dictionary<string, string> { ["TextBoxNewKey"] = "guest", ["TextBoxNewValue"] = "Guest" });
            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            Assert.Contains("guest=Guest", Read("Controls/Identity/Identities", "Categories"));

            await form.GetAsync(Categories);
            Assert.Contains(">guest<", form.Body);
            await form.ClickAsync("NewEntry", new Dictionary<string, string> { ["TextBoxNewKey"] = "guest", ["TextBoxNewValue"] = "Other" });
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Contains("altavioAlert(", form.Body);
            Assert.DoesNotContain("Other", Read("Controls/Identity/Identities", "Categories"));
        }

        [Fact]
        public async Task TheIdentityPageGivesTheIdentityACategoryAndAnAttribute()
        {
            _site.WriteProperty("Controls/Identity/Identities", "Categories", "staff=Staff");
            var form = new BrowserForm(_site.NewClient());
            string page = ConfigIdentity + WebUtility.UrlEncode(Path.Combine(_site.DataRoot, Sample));
            try
            {
                await form.GetAsync(page);
                await form.ClickAsync("NewEntry", new Dictionary<string, string> { ["TextBoxNewKey"] = "Company", ["TextBoxNewValue"] = "ACME" });
                Assert.Contains("Company=ACME", Read("Controls/Identity/Identities", "Attributes"));
                Assert.Equal("ACME", Read(Sample + "/Attributes", "Company"));

                await form.GetAsync(page);
                Assert.Contains(">Company<", form.Body);
                await form.ClickAsync("EditIdentityTab$ButtonSave1", new Dictionary<string, string> { ["CategoryDropdown"] = "staff" });
                Assert.Equal("staff", Read(Sample, "Category"));
            }
            finally
            {
                _site.DeleteProperty("Controls/Identity/Identities", "Attributes");
                _site.DeleteProperty(Sample + "/Attributes", "Company");
            }
        }
    }
}
