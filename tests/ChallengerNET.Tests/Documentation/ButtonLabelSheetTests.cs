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
            _site.WriteProperty("Sensors/Switch/W11fEntrance", "PosP", "W11fFloor");
            _site.WriteProperty("Sensors/Switch/W11fEntrance", "PDT_Loc_Location_Num", "7");
            _site.WriteProperty("Sensors/Switch/W11fEntrance", "PDT_Loc_Location_Desc", "W11f entrance hall");
            _site.WriteProperty("Sensors/Switch/W11fCellar", "PosP", "W11fCellar");
            _site.WriteProperty("Sensors/Switch/W11fCellar", "PDT_Loc_Location_Num", "8");
            _site.WriteProperty("Sensors/Switch/W11fCellar", "PDT_Loc_Location_Desc", "W11f cellar stairs");

            HttpResponseMessage response;
            string page;
            try
            {
                response = await _site.NewClient().GetAsync(
                    "Panels/Computer/Assistants/Lists/Doc_Tasterbeschriftung%20-%20Feller%20Edizio%20-%20Symbol%20A.aspx?Object=Hall&PosP=W11fFloor");
                page = await response.Content.ReadAsStringAsync();
            }
            finally
            {
                // Other pages list the push-buttons too: the two are taken out again.
                Directory.Delete(Path.Combine(_site.DataRoot, "Sensors", "Switch", "W11fEntrance"), true);
                Directory.Delete(Path.Combine(_site.DataRoot, "Sensors", "Switch", "W11fCellar"), true);
            }

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("W11f entrance hall", page);
            Assert.DoesNotContain("W11f cellar stairs", page);
        }
    }
}
