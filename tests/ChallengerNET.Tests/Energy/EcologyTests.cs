using System.Collections.Generic;
using System.IO;
using System.Threading.Tasks;
using Xunit;
using static ChallengerNET.Tests.Energy.Browser;

namespace ChallengerNET.Tests.Energy
{
    /// <summary>
    /// The ecology page (007) in the served site, saved by its button.
    /// </summary>
    [Collection("Site")]
    public class EcologyTests
    {
        private readonly SiteFixture _site;

        public EcologyTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheBuildingsDataIsSavedAndAFactorThatIsNoWholeNumberIsNot()
        {
            await Send(_site.NewClient(), "Panels/Computer/Assistants/Ecology/Ecology.aspx", null, @"ButtonSave1\$ImageButton",
                new Dictionary<string, string> { ["TextBoxBuildingSize"] = "180", ["TextBoxHeatingCost"] = "0.12", ["TextBoxEnergyUssagePerDegree"] = "12.5" });

            string node = Path.Combine(_site.DataRoot, "Controls", "Ecology");
            Assert.Equal("180", File.ReadAllText(Path.Combine(node, "Size.txt")).TrimStart('\uFEFF'));
            Assert.Equal("0.12", File.ReadAllText(Path.Combine(node, "Heating", "Price.txt")).TrimStart('\uFEFF'));
            Assert.False(File.Exists(Path.Combine(node, "Heating", "Temperaturefactor.txt")));
        }
    }
}
