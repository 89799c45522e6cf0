using System.Collections.Generic;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Panels
{
    /// <summary>
    /// The element-type chooser over a panel opens the assisted editor for an easy element.
    /// </summary>
    [Collection("Site")]
    public class NewPanelElementTests
    {
        private readonly SiteFixture _site;

        public NewPanelElementTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheAssistedEditorOpensAtItsWidthAndHeight()
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), "Panels/Computer/Panel/PopUpNewPanelElement.aspx?Panel=Default_Panel&guid=Assisted%20Button&x=30&y=40");

            await form.PostAsync(new Dictionary<string, string>(), form.Field("$Button$ImageButton"));

            // 1220 wide and 620 high, as ShowPanel opens it: its Save stays on a 900 px high screen.
            Assert.Contains("&guid=Assisted Button&x=700&y= 500', 1220, 620,null,0);", form.Body);
        }
    }
}
