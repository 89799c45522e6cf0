using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The infrared receiver's configuration page (115) in the served site.</summary>
    [Collection("Site")]
    public class ConfigRCUTests
    {
        private readonly SiteFixture _site;

        public ConfigRCUTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheReceiversNode()
        {
            _site.WriteProperty("Sensors/RCU/Living room IR", "Description", "IR");
            _site.WriteProperty("Sensors/RCU/Living room IR", "LastCmd", "TV;Power");

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/SetRCU/ConfigRCU.aspx?entryname=Living+room+IR", "Living room receiver");

            Assert.Equal("Living room receiver", ConfigPage.Read(_site, "Sensors/RCU/Living room IR", "Description"));
        }
    }
}
