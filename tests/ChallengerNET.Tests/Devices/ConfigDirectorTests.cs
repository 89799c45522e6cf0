using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The director's configuration page (129) in the served site.</summary>
    [Collection("Site")]
    public class ConfigDirectorTests
    {
        private readonly SiteFixture _site;

        public ConfigDirectorTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task SavingWritesTheNewNameIntoTheDirectorsNode()
        {
            _site.WriteProperty("Actors/Directors/Kitchen heating", "Description", "Kitchen");
            _site.WriteProperty("Actors/Directors/Kitchen heating", "Unit", "°C");

            await ConfigPage.SaveName(_site, "Panels/Computer/Assistants/SetDirector/ConfigDirector.aspx?entryname=Kitchen+heating", "Kitchen radiator");

            Assert.Equal("Kitchen radiator", ConfigPage.Read(_site, "Actors/Directors/Kitchen heating", "Description"));
            Assert.Equal("°C", ConfigPage.Read(_site, "Actors/Directors/Kitchen heating", "Unit"));
        }
    }
}
