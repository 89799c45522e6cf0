using System.Collections.Generic;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Security;
using Xunit;

namespace ChallengerNET.Tests.WakeUp
{
    /// <summary>
    /// A wake-up call's time label shows, after a postback such as a weekday button's, the time its
    /// buttons set in the hidden fields.
    /// </summary>
    [Collection("Site")]
    public class WakeUpTimeLabelTests
    {
        private readonly SiteFixture _site;

        public WakeUpTimeLabelTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheLabelShowsThePostedTimeAfterAWeekdayButton()
        {
            _site.WriteProperty("Controls/WakeUpCalls/Early", "Description", "Early");
            var form = new BrowserForm(_site.NewClient());
            await form.GetAsync("Panels/Computer/Assistants/WakeUp/WakeUp.aspx");
            // The call's tab: the one whose description box holds its description.
            string tab = Regex.Match(form.Body, "value=\"Early\" name=\"([^\"]*\\$ConfigTab\\$)ctl01\\$ConfigRowDescription\\$ctl00\\$TextBoxDescription\"").Groups[1].Value;
            Assert.NotEmpty(tab);

            await form.ClickAsync(tab + "ctl01$ConfigRowWeekdays$ctl00$Week$Monday", new Dictionary<string, string>
            {
                [tab + "ctl01$HiddenFieldHour"] = "03",
                [tab + "ctl01$HiddenFieldMinute"] = "10",
            });

            Assert.Matches("id=\"" + tab.Replace('$', '_') + "ctl01_ConfigRowTime_ctl00_LabelTime\">03 : 10<", form.Body);
        }
    }
}
