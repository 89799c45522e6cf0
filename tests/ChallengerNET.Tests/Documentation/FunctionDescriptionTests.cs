using System.IO;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.Documentation
{
    /// <summary>
    /// The function description of a building section
    /// ~/Panels/Computer/Assistants/Lists/Doc_Funktionsbeschrieb_V1.aspx (112).
    /// </summary>
    [Collection("Site")]
    public class FunctionDescriptionTests
    {
        private readonly SiteFixture _site;

        public FunctionDescriptionTests(SiteFixture site)
        {
            _site = site;
            // The page lists every device folder it knows; a data root has them all.
            foreach (string folder in new[] { "Actors/Dimmer", "Actors/Relais", "Actors/Shutter", "Actors/Whiteware", "Actors/Directors", "Actors/RCUSender", "Actors/Indicators",
                "Sensors/RCU", "Sensors/Switch", "Sensors/Meteo", "Sensors/Detectors", "Sensors/Alarm", "Sensors/Reader", "Sensors/Cameras" })
            {
                Directory.CreateDirectory(Path.Combine(site.DataRoot, folder));
            }
        }

        [Fact]
        public async Task TheDescriptionListsTheSectionsDevicesWithTheirFunction()
        {
            _site.WriteProperty("Actors/Relais/Pond relay", "PosP", "Pond section");
            _site.WriteProperty("Actors/Relais/Pond relay", "Description", "Pond pump");
            _site.WriteProperty("Actors/Relais/Pond relay", "PDT_FuncDesc", "Runs from dawn to dusk");
            _site.WriteProperty("Actors/Relais/Elsewhere relay", "PosP", "Elsewhere");

            string page = await new AssistantClient(_site).Get(AssistantClient.Assistants + "Lists/Doc_Funktionsbeschrieb_V1.aspx?Object=Anlage&PosP=Pond+section&Version=1");

            Assert.Contains("Pond pump", page);
            Assert.Contains("Runs from dawn to dusk", page);
            Assert.DoesNotContain("Elsewhere relay", page);
        }
    }
}
