using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Documentation
{
    /// <summary>
    /// The button-label sheet ~/Panels/Computer/Assistants/Lists/Doc_Tasterbeschriftung - Feller Edizio - Symbol A.aspx:
    /// the push-buttons of one building part with their location labels.
    /// </summary>
    [Collection("Site")]
    public class ButtonLabelSheetTests
    {
        private readonly SiteFixture _site;

        public ButtonLabelSheetTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheSheetLabelsTheButtonsOfTheBuildingPartAsked()
        {
            _site.WriteProperty("Sensors/Switch/Entrance switch", "PosP", "Landing");
            _site.WriteProperty("Sensors/Switch/Entrance switch", "PDT_Loc_Location_Num", "7");
            _site.WriteProperty("Sensors/Switch/Entrance switch", "PDT_Loc_Location_Desc", "Entrance hall");
            _site.WriteProperty("Sensors/Switch/Cellar switch", "PosP", "Basement");
            _site.WriteProperty("Sensors/Switch/Cellar switch", "PDT_Loc_Location_Num", "8");
            _site.WriteProperty("Sensors/Switch/Cellar switch", "PDT_Loc_Location_Desc", "Cellar stairs");

            HttpResponseMessage response;
            string page;
            try
            {
                response = await _site.NewClient().GetAsync(
                    "Panels/Computer/Assistants/Lists/Doc_Tasterbeschriftung%20-%20Feller%20Edizio%20-%20Symbol%20A.aspx?Object=Hall&PosP=Landing");
                page = await response.Content.ReadAsStringAsync();
            }
            finally
            {
                // Other pages list the push-buttons too: the two are taken out again.
                Directory.Delete(Path.Combine(_site.DataRoot, "Sensors", "Switch", "Entrance switch"), true);
                Directory.Delete(Path.Combine(_site.DataRoot, "Sensors", "Switch", "Cellar switch"), true);
            }

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("Entrance hall", page);
            Assert.DoesNotContain("Cellar stairs", page);
        }
    }
}
