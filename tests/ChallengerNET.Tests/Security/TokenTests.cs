using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Security
{
    /// <summary>
    /// Access tokens of an identity of its own (Controls/Identity/Identities/Bob): ConfigToken.aspx
    /// enrolls a new token on a reader; the token rows of ConfigIdentity.aspx associate a token with
    /// a key that reads its kind.
    /// </summary>
    [Collection("Site")]
    public class TokenTests
    {
        private const string Identity = "Controls/Identity/Identities/Bob";
        private readonly SiteFixture _site;

        public TokenTests(SiteFixture site)
        {
            _site = site;
            _site.WriteProperty(Identity, "Name", "Bob");
        }

        private string IdentityPath
        {
            get { return WebUtility.UrlEncode(Path.Combine(_site.DataRoot, Identity)); }
        }

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).TrimStart('\uFEFF') : null;
        }

        private async Task<BrowserForm> EnrollAsync(string reader)
        {
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync("Panels/Computer/Assistants/IdentityManagement/ConfigToken.aspx?Identity=" + IdentityPath + "&ID=Bob&Token=new&TokenName=Green%20card");
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            await form.ClickAsync("ButtonStart", new Dictionary<string, string> { ["ReaderDropdown"] = reader });
            return form;
        }

        [Fact]
        public async Task StartingAnEnrollmentSendsTheEnrollCommandToTheReader()
        {
            _site.WriteProperty("Sensors/Reader/Yard gate", "CompatibilityKey", "RFID");

            await EnrollAsync("Yard gate");

            Assert.Matches("^Enroll\\|Bob\\|TK\\d{9}\\|Green card\\|$", Read("Sensors/Reader/Yard gate", "Command"));
        }

        [Fact]
        public async Task ADisabledReaderIsRefused()
        {
            _site.WriteProperty("Sensors/Reader/Disabled reader", "Disabled", "True");

            BrowserForm form = await EnrollAsync("Disabled reader");

            Assert.Contains("altavioAlert(", form.Body);
            Assert.Equal(string.Empty, Read("Sensors/Reader/Disabled reader", "Command") ?? string.Empty);
        }

        [Fact]
        public async Task ATokenIsAssociatedWithAKeyOfItsKind()
        {
            _site.WriteProperty(Identity + "/Tokens/TK900000001", "CompatibilityKey", "Tag");
            _site.WriteProperty("Controls/Identity/Keys/Door key", "CompatibilityKey", "Tag");
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync("Panels/Computer/Assistants/IdentityManagement/ConfigIdentity.aspx?Identity=" + IdentityPath);

            // The switch is a plain submit button (no image button to click).
            await form.ClickAsync("NoImageButton", new Dictionary<string, string> { ["BoolAssosiated$BoolOnButton"] = string.Empty });
            await form.ClickAsync("EditIdentityTab$ButtonSave1");

            Assert.Equal("True", Read("Controls/Identity/Keys/Door key/Association", "TK900000001"));
        }
    }
}
