using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The key/card reader's configuration page (187) in the served site.</summary>
    [Collection("Site")]
    public class ConfigReaderTests
    {
        private readonly SiteFixture _site;

        public ConfigReaderTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheReadersNode()
        {
            _site.WriteProperty("Sensors/Reader/Front door", "Description", "Reader");
            _site.WriteProperty("Sensors/Reader/Front door", "CompatibilityKey", "EM4102");
            _site.WriteProperty("Controls/Identity/Keys/KY000000001", "Description", "Blue tag");
            _site.WriteProperty("Controls/Identity/Keys/KY000000001", "CompatibilityKey", "EM4102");

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/SetReader/ConfigReader.aspx?entryname=Front+door", "Front door reader");

            Assert.Equal("Front door reader", ConfigPage.Read(_site, "Sensors/Reader/Front door", "Description"));
        }
    }
}
