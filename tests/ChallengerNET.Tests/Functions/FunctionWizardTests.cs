using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Functions
{
    /// <summary>
    /// The function wizard (~/Panels/Computer/FunctionWizards/NewAssistant.aspx), the configuration
    /// page "Script", which the free version does not have.
    /// </summary>
    [Collection("Site")]
    public class FunctionWizardTests
    {
        private readonly SiteFixture _site;

        public FunctionWizardTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheWizardIsClosedInTheFreeVersion()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/FunctionWizards/NewAssistant.aspx?TargetId=Prg&TargetType=");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        [Fact]
        public async Task TheHelpWindowListsTheNodesOfALocation()
        {
            // The professional mode's help pop-up asks the page method for a HlpWindowChoice's choices.
            var request = new StringContent("{\"objectA\":\"{\\\"path\\\":\\\"Actors/Dimmer\\\",\\\"varName\\\":\\\"Dimmer\\\",\\\"link\\\":\\\"\\\"}\"}", Encoding.UTF8, "application/json");

            HttpResponseMessage response = await _site.NewClient().PostAsync("Panels/Computer/FunctionWizards/NewAssistant.aspx/GetDropDownList", request);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            string answer = await response.Content.ReadAsStringAsync();
            Assert.StartsWith("{\"d\":\"", answer);
            // One "text|value" entry for each dimmer node.
            string[] choices = answer.Substring(6, answer.Length - 8).Split(',');
            Assert.Contains("SampleDimmer|SampleDimmer", choices);
            Assert.Contains("HS485 Hall light|HS485 Hall light", choices);
        }
    }
}
