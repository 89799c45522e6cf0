using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The indicator's configuration page (179) in the served site.</summary>
    [Collection("Site")]
    public class ConfigIndicatorTests
    {
        private readonly SiteFixture _site;

        public ConfigIndicatorTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameAndTheIntervalIntoTheIndicatorsNode()
        {
            _site.WriteProperty("Actors/Indicators/Door lamp", "Description", "Door lamp");

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/SetIndicator/ConfigIndicator.aspx?entryname=Door+lamp", "Front door lamp");

            Assert.Equal("Front door lamp", ConfigPage.Read(_site, "Actors/Indicators/Door lamp", "Description"));
            Assert.Equal("20000", ConfigPage.Read(_site, "Actors/Indicators/Door lamp", "Interval"));
        }
    }
}
