using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The infrared sender's configuration page (169) in the served site.</summary>
    [Collection("Site")]
    public class ConfigRCUSenderTests
    {
        private readonly SiteFixture _site;

        public ConfigRCUSenderTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameAndTheRateIntoTheSendersNode()
        {
            _site.WriteProperty("Actors/RCUSender/TV sender", "Description", "TV");
            _site.WriteProperty("Actors/RCUSender/TV sender", "CommandList", "Power\r\nMute");

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/SetRCUSender/ConfigRCUSender.aspx?entryname=TV+sender", "TV sender");

            Assert.Equal("TV sender", ConfigPage.Read(_site, "Actors/RCUSender/TV sender", "Description"));
            Assert.Equal("0", ConfigPage.Read(_site, "Actors/RCUSender/TV sender", "MaxProtocolsPerSecond"));
        }
    }
}
