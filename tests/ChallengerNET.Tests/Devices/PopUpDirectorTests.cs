using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Devices
{
    /// <summary>The director's pop-up (129) in the served site.</summary>
    [Collection("Site")]
    public class PopUpDirectorTests
    {
        private const string Url = "Panels/Computer/Assistants/SetDirector/PopUpDirector.aspx?path=%5CActors%5CDirectors%5CLiving+heating";
        private readonly SiteFixture _site;

        public PopUpDirectorTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ThePopUpShowsTheDirectorsValueAndLeadsToItsPresets()
        {
            _site.WriteProperty("Actors/Directors/Living heating", "ProcValue", "22.5");
            _site.WriteProperty("Actors/Directors/Living heating", "Unit", "K");
            HttpClient client = _site.NewClient();
            string page = await Form.Open(client, Url);
            Assert.Contains("data-procvalue=\"22.5\"", page);
            Assert.Contains("UnitLabel\">K<", page);
            Dictionary<string, string> form = Form.Fields(page);
            Form.Click(form, Form.Name(page, "ButtonPresets$ImageButton"));

            HttpResponseMessage response = await Form.Post(client, Url, form);

            Assert.Contains("top.setUrlOfCurrentIframe('/Visi2/Panels/Computer/Assistants/SetDirector/ConfigPresets.aspx?entryname=Living+heating", await response.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task APathOutsideTheDataRootIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Assistants/SetDirector/PopUpDirector.aspx?path=%2F..%2F..%2Fetc");

            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.EndsWith("Errors/GeneralError.aspx", response.Headers.Location.OriginalString);
        }
    }
}
