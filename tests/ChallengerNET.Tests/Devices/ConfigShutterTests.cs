using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The blind's configuration page (186) with its weather tab (178) in the served site.</summary>
    [Collection("Site")]
    public class ConfigShutterTests
    {
        private readonly SiteFixture _site;

        public ConfigShutterTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheBlindsNode()
        {
            _site.WriteProperty("Actors/Shutter/Office blind", "Description", "Office");
            _site.WriteProperty("Actors/Shutter/Office blind", "DeviceAddress", "oblerio_galrator_1");

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/SetStoren/ConfigShutter.aspx?entryname=Office+blind", "Office window");

            Assert.Equal("Office window", ConfigPage.Read(_site, "Actors/Shutter/Office blind", "Description"));
        }
    }
}
