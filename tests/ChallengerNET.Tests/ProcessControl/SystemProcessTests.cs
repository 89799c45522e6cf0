using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.ProcessControl
{
    /// <summary>
    /// The system processes page (~/Panels/Computer/Assistants/ProcessControl/ProcessControl.aspx):
    /// a row per program under System/ProcessControl/_Main and the system's uptime.
    /// </summary>
    [Collection("Site")]
    public class SystemProcessTests
    {
        private readonly SiteFixture _site;

        public SystemProcessTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ThePageShowsARowPerProgram()
        {
            _site.WriteProperty("System/ProcessControl/_Main/ListedProgram", "Description", "Listed program");
            _site.WriteProperty("System/ProcessControl/_Main", "UpTimeH", "long-uptime");

            WebForm page = await WebForm.OpenAsync(_site.NewClient(), "Panels/Computer/Assistants/ProcessControl/ProcessControl.aspx");

            Assert.Contains("Listed program", page.Html);
        }
    }
}
