using System.Collections.Generic;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.W8b
{
    /// <summary>
    /// The status page's timer tick (050), posted as the browser's MS AJAX timer posts it.
    /// </summary>
    [Collection("Site")]
    public class StatusTickTests
    {
        private const string Status = "Panels/Computer/Assistants/Status/Status.aspx";
        private readonly SiteFixture _site;

        public StatusTickTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ATickRedrawsTheListsWithTheStatusSetElsewhere()
        {
            _site.WriteProperty("Controls/Status/Presence", "Description", "Presence");
            _site.WriteProperty("Controls/Status/Presence/Home", "Index", "1");
            _site.WriteProperty("Controls/Status/Presence/Away", "Index", "2");
            _site.WriteProperty("Controls/Status/Presence", "ActStatus", "Home");
            HttpClient client = _site.NewClient();
            client.DefaultRequestHeaders.Add("X-MicrosoftAjax", "Delta=true");
            W3g.WebForm form = await W3g.WebForm.OpenAsync(client, Status);
            Assert.Matches("Presence_ActValue\"[^>]*value=\"Home\"", form.Body);

            _site.WriteProperty("Controls/Status/Presence", "ActStatus", "Away");
            await form.PostAsync(new Dictionary<string, string>
            {
                ["ctl00$MainScriptManager"] = "ctl00$ContentPlaceHolder$UpdatePanelAutoPostBack|ctl00$ContentPlaceHolder$TimerAutoPostBack",
                ["__EVENTTARGET"] = "ctl00$ContentPlaceHolder$TimerAutoPostBack",
                ["__ASYNCPOST"] = "true",
            });

            Assert.Contains("|updatePanel|ctl00_ContentPlaceHolder_UpdatePanelMain|", form.Body);
            Assert.Matches("Presence_ActValue\"[^>]*value=\"Away\"", form.Body);
        }
    }
}
