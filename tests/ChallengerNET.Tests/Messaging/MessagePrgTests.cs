using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Threading.Tasks;
using ChallengerNET.Tests.Security;
using Xunit;

namespace ChallengerNET.Tests.Messaging
{
    /// <summary>
    /// The messaging programs (~/Panels/Computer/Assistants/Messageing/MessagePrg.aspx) in the
    /// served site.
    /// </summary>
    [Collection("Site")]
    public class MessagePrgTests
    {
        private const string Page = "Panels/Computer/Assistants/Messageing/MessagePrg.aspx";
        private readonly SiteFixture _site;

        public MessagePrgTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string channel, string name)
        {
            string file = Path.Combine(_site.DataRoot, "Controls", "Messageing", "Chanels", channel, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).Trim('\uFEFF') : null;
        }

        [Fact]
        public async Task TheProgramsOfTheLocalAndSmsChannelsAreSaved()
        {
            _site.WriteProperty(Path.Combine("Controls", "Messageing", "Chanels", "Local"), "PrgInfo", "Lamp = 1");
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Page);
            Assert.Contains("Lamp = 1", form.Body);

            await form.ClickAsync("Local$ButtonSave1", new Dictionary<string, string>
            {
                ["DescTextBoxLocal"] = "House messages",
                ["PrgAlarm$Prg"] = "Siren = 1",
                ["PrgInfo$Prg"] = "",
                ["PrgSMS$Prg"] = "Lamp = 0",
            });

            Assert.Equal("House messages", Read("Local", "Description"));
            Assert.Equal("Siren = 1", Read("Local", "PrgAlert"));
            Assert.Equal("", Read("Local", "PrgInfo") ?? "");
            Assert.Equal("Lamp = 0", Read("SMS", "Prg"));
        }

        [Fact]
        public async Task ATerminalBelowTheMessagingRightIsKeptOut()
        {
            _site.WriteProperty(Path.Combine("System", "Security", "UserRights"), "CallFunction_Meldungssystem", "3");
            try
            {
                var response = await _site.NewClient().GetAsync(Page + "?MMIName=Guest");

                Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
                Assert.Contains("GeneralError.aspx", response.Headers.Location.OriginalString);
            }
            finally
            {
                _site.DeleteProperty(Path.Combine("System", "Security", "UserRights"), "CallFunction_Meldungssystem");
            }
        }
    }
}
