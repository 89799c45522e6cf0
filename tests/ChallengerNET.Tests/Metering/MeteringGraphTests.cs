using System.Collections.Generic;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;
using static ChallengerNET.Tests.Energy.Browser;

namespace ChallengerNET.Tests.Metering
{
    /// <summary>
    /// The meter graph's data method (066), asked where the graph's script asks it, in the served site.
    /// </summary>
    [Collection("Site")]
    public class MeteringGraphTests
    {
        private const string Data = "Panels/Computer/Assistants/Metering/MeteringGraph.ascx/GetDataForDuration";
        private readonly SiteFixture _site;

        public MeteringGraphTests(SiteFixture site)
        {
            _site = site;
        }

        private async Task<string> GraphData(string meter)
        {
            HttpResponseMessage response = await _site.NewClient().PostAsync(Data, new StringContent(
                "{\"meteoData\":\"{\\\"meteoEntryName\\\":\\\"" + meter + "\\\",\\\"SelectedTimeSpan\\\":\\\"1t\\\"}\"}", Encoding.UTF8, "application/json"));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, response.StatusCode + answer);
            return answer;
        }

        [Fact]
        public async Task AValueAddedByHandShowsInTheGraphsData()
        {
            const string Metering = "Panels/Computer/Assistants/Metering/ConfigMetering.aspx";
            _site.WriteProperty("Sensors/Meters/Heater", "Medium", "Heating");
            HttpClient client = _site.NewClient();

            // Heater's own row: the other tests' heating meters have rows too.
            string page = await client.GetStringAsync(Metering + "?selectedTab=2");
            string row = Regex.Match(page, @">Heater<.*?name=""([^""]*HeatingTab\$[^""]*\$)AddValueManualy\$ImageButton""", RegexOptions.Singleline).Groups[1].Value;
            page = await Send(client, Metering + "?selectedTab=2", page, Regex.Escape(row) + @"AddValueManualy\$ImageButton");
            await Send(client, Metering + "?selectedTab=2", page, @"HeatingTab\$[^""]*PopUpManualEntry\$Save\$ImageButton",
                new Dictionary<string, string> { [@"InputTextbox"] = "4321.5", [@"SelectButtons\$Selected"] = "CONSUMPTION" });

            Assert.Contains("&Heater Consumption|4321.5", await GraphData("Heater"));
        }

        [Fact]
        public async Task AMeterThatIsNotThereHasNoData()
        {
            Assert.Equal("{\"d\":\"error\"}", await GraphData("NoMeter"));
        }
    }
}
