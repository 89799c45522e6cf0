using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.Support
{
    /// <summary>
    /// The support page ~/Panels/Computer/Assistants/Support/Support.aspx (027): the integrator's
    /// contact, edited and saved in System/Integrator.
    /// </summary>
    [Collection("Site")]
    public class SupportTests
    {
        private const string Page = AssistantClient.Assistants + "Support/Support.aspx";
        private readonly SiteFixture _site;

        public SupportTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task EditingTheIntegratorSavesItsContact()
        {
            HttpClient client = _site.NewClient();
            string page = await new AssistantClient(_site).Get(Page);
            string editing = await FormPost.Click(client, Page, page, "ButtonEdit$ImageButton");

            string saved = await FormPost.Click(client, Page, editing, "ButtonSave$ImageButton",
                new Dictionary<string, string> { ["InputTitle"] = "Smith Electrics", ["InputAddress"] = "Main street 1", ["InputPlace"] = "Springfield" });

            Assert.Contains("<b>Smith Electrics</b>", saved);
            var reader = new AssistantClient(_site);
            Assert.Equal("Smith Electrics", reader.Read("System/Integrator", "Integrator_Title"));
            Assert.Contains("Springfield", reader.Read("System/Integrator", "Integrator_Address"));
        }

        [Fact]
        public async Task WithoutTheRightToSeeSupportThePageIsRefused()
        {
            _site.WriteProperty("System/Security/UserRights", "Support_Show", "5");
            try
            {
                HttpResponseMessage response = await _site.NewClient().GetAsync(Page);

                Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
                Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
            }
            finally
            {
                _site.DeleteProperty("System/Security/UserRights", "Support_Show");
            }
        }
    }
}
