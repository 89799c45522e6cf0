using System.Collections.Generic;
using System.IO;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.TimeSwitch;
using Xunit;

namespace ChallengerNET.Tests.WakeUp
{
    /// <summary>
    /// The mobile wake-up call ~/mobile/Assistants/WakeUpConfig.aspx?id=&lt;call&gt;, used over HTTP in
    /// the served site as a user does, on a call in the data root (Controls/WakeUpCalls).
    /// </summary>
    [Collection("Site")]
    public class MobileWakeUpConfigTests
    {
        private readonly SiteFixture _site;

        public MobileWakeUpConfigTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task HourButtonSetsTheWakeUpTime()
        {
            _site.WriteProperty("Controls/WakeUpCalls/Phone", "TimeHour", "06");
            _site.WriteProperty("Controls/WakeUpCalls/Phone", "TimeMinute", "45");

            await Click("Phone", "ButtonHoursPlus");

            Assert.Equal("7", Read("Phone", "TimeHour"));
            Assert.Equal("45", Read("Phone", "TimeMinute"));
        }

        [Fact]
        public async Task SaveIsRefusedWithoutTheAssistant()
        {
            _site.WriteProperty("Controls/WakeUpCalls/Tablet", "Description", "Tablet");

            // Unlicensed, the alarm-clock assistant is not there: nothing is saved.
            string answer = await Click("Tablet", "ButtonSave", "Changed");

            Assert.Contains("altavioAlert(", answer);
            Assert.Equal("Tablet", Read("Tablet", "Description"));
        }

        private async Task<string> Click(string call, string button, string description = null)
        {
            string url = "mobile/Assistants/WakeUpConfig.aspx?id=" + call;
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(url);
            var values = new Dictionary<string, string>();
            if (description != null)
            {
                values[Regex.Match(page, "name=\"([^\"]*TextBoxDescription)\"").Groups[1].Value] = description;
            }
            string imageButton = Regex.Match(page, "name=\"([^\"]*" + button + "\\$ImageButton)\"").Groups[1].Value;
            Assert.NotEmpty(imageButton);
            return await SitePost.Answer(await SitePost.Click(client, url, page, imageButton, values));
        }

        private string Read(string call, string property)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "WakeUpCalls", call, property + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }
    }
}
