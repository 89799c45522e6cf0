using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The dimmer's configuration page (063) in the served site.</summary>
    [Collection("Site")]
    public class ConfigDimmerTests
    {
        private readonly SiteFixture _site;

        public ConfigDimmerTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheDimmersNode()
        {
            _site.WriteProperty("Actors/Dimmer/Hall dimmer", "Description", "Hall");
            _site.WriteProperty("Actors/Dimmer/Hall dimmer", "DimSpeed", "3");

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/SetDimmer/ConfigDimmer.aspx?entryname=Hall+dimmer", "Hall light");

            Assert.Equal("Hall light", ConfigPage.Read(_site, "Actors/Dimmer/Hall dimmer", "Description"));
            Assert.Equal("3", ConfigPage.Read(_site, "Actors/Dimmer/Hall dimmer", "DimSpeed"));
        }

        [Fact]
        public async Task SavingKeepsTheStoredMinimumAndMaximum()
        {
            _site.WriteProperty("Actors/Dimmer/Stair dimmer", "Description", "Stairs");
            _site.WriteProperty("Actors/Dimmer/Stair dimmer", "MinValue", "128");
            _site.WriteProperty("Actors/Dimmer/Stair dimmer", "MaxValue", "204");

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/SetDimmer/ConfigDimmer.aspx?entryname=Stair+dimmer", "Stair light");

            // 128 shows as 50 % and 204 as 80 %; saving them unchanged writes the same values back.
            Assert.Equal("128", ConfigPage.Read(_site, "Actors/Dimmer/Stair dimmer", "MinValue"));
            Assert.Equal("204", ConfigPage.Read(_site, "Actors/Dimmer/Stair dimmer", "MaxValue"));
        }
    }
}
