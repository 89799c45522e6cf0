using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.InsertElement
{
    /// <summary>
    /// The gateway insert pages ~/Panels/Computer/Assistants/InsertElement/{OblerioPage, TalriLinPage}.aspx
    /// (030).
    /// </summary>
    [Collection("Site")]
    public class InsertGatewayPagesTests
    {
        private readonly SiteFixture _site;

        public InsertGatewayPagesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheOblerioPageListsTheOblerioControllersFound()
        {
            _site.WriteProperty("Interface/Oblerio gateway", "Type", "oblerio.galrator");

            string page = await new AssistantClient(_site).Get(AssistantClient.Assistants + "InsertElement/OblerioPage.aspx?Map=Ground");

            Assert.Contains("data-interfacename=\"Oblerio gateway\"", page);
            Assert.Contains("ShowMap.aspx?Map=Ground", page);
        }

        [Fact]
        public async Task TheTalriLinPageLeadsBackToTheInsertPageAtTheSameSpot()
        {
            string page = await new AssistantClient(_site).Get(AssistantClient.Assistants + "InsertElement/TalriLinPage.aspx?Map=Ground&PosX=40&PosY=60");

            Assert.Contains("InsertNewElements.aspx?Map=Ground&amp;PosX=40&amp;PosY=60", page);
        }
    }
}
