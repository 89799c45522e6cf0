using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The service control's configuration page (154) in the served site.</summary>
    [Collection("Site")]
    public class ConfigDeviceControlTests
    {
        private readonly SiteFixture _site;

        public ConfigDeviceControlTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheServiceControlsNode()
        {
            _site.WriteProperty("Actors/DeviceControls/Media server", "Description", "Media");

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/DeviceControl/ConfigDeviceControl.aspx?devicecontrol=Media+server", "Media server control");

            Assert.Equal("Media server control", ConfigPage.Read(_site, "Actors/DeviceControls/Media server", "Description"));
        }
    }
}
