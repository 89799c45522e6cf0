using System.IO;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Mobile
{
    /// <summary>
    /// The mobile settings ~/mobile/Assistants/Settings.aspx: the terminal's user level, set by its
    /// level buttons; each test runs on a terminal of its own (MMIName).
    /// </summary>
    [Collection("Site")]
    public class MobileSettingsTests
    {
        private const string Settings = "mobile/Assistants/Settings.aspx?MMIName=";
        private readonly SiteFixture _site;

        public MobileSettingsTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string node, string name)
        {
            string file = Path.Combine(_site.DataRoot, node, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file) : null;
        }

        [Fact]
        public async Task ALevelButtonSetsTheTerminalsLevel()
        {
            Security.WebForm form = await Security.WebForm.OpenAsync(_site.NewClient(), Settings + "MobileLevel");
            Assert.Contains("MobileLevel", form.Body);
            await form.ClickAsync("ButtonSecLevel3");

            Assert.Equal("3", Read("Sensors/MMIs/MobileLevel/Security", "ActUserLevel"));
        }

        [Fact]
        public async Task ALevelOutsideTheTerminalsRangeIsRefused()
        {
            _site.WriteProperty("Sensors/MMIs/MobileRange/Security", "UserLevel_To", "2");
            Security.WebForm form = await Security.WebForm.OpenAsync(_site.NewClient(), Settings + "MobileRange");
            await form.ClickAsync("ButtonSecLevel6");

            Assert.Null(Read("Sensors/MMIs/MobileRange/Security", "ActUserLevel"));
            Assert.Contains("altavioAlert(", form.Body);
        }
    }
}
