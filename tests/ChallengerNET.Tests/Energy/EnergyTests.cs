using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using HouseBaseData.Sensors;
using Xunit;
using static ChallengerNET.Tests.Energy.Browser;

namespace ChallengerNET.Tests.Energy
{
    /// <summary>
    /// The energy flow, its configuration and the energy data page (082) in the served site.
    /// </summary>
    [Collection("Site")]
    public class EnergyTests
    {
        private const string Energy = "Panels/Computer/Assistants/Energy/";
        private readonly SiteFixture _site;

        public EnergyTests(SiteFixture site)
        {
            _site = site;
        }

        private void Meteo(string name, string unit, string value)
        {
            _site.WriteProperty("Sensors/Meteo/" + name, "Unit", unit);
            _site.WriteProperty("Sensors/Meteo/" + name, "HistoryVersion", "10");
            _site.WriteProperty("Sensors/Meteo/" + name, "ActValue", value);
        }

        [Fact]
        public async Task TheChosenSolarSensorIsSavedAndAScaleWithoutNumberStoresNought()
        {
            Meteo("Solar", "kW", "3.5");
            HttpClient client = _site.NewClient();

            await Send(client, Energy + "ConfigEnergyFlow.aspx", null, @"ButtonSave1\$ImageButton",
                new Dictionary<string, string> { [@"ListBoxSol"] = "Solar", [@"TextBoxMaxForScale"] = "many" });

            string node = Path.Combine(_site.DataRoot, "Controls", "EnergyFlow");
            Assert.Equal("Solar", File.ReadAllText(Path.Combine(node, "MeteoSol.txt")).TrimStart('\uFEFF'));
            Assert.Equal("0", File.ReadAllText(Path.Combine(node, "MaxForScale.txt")).TrimStart('\uFEFF'));
        }

        [Fact]
        public async Task TheEnergyFlowsConfigureButtonOpensItsConfiguration()
        {
            _site.WriteProperty("Controls/EnergyFlow", "MeteoSol", "");
            HttpClient client = _site.NewClient();

            string location = await Send(client, Energy + "EnergyFlow.aspx", null, @"\$ConfigureEnergyFlowButtonClick", null, HttpStatusCode.Found);

            Assert.EndsWith("ConfigEnergyFlow.aspx?BackAds=EnergyFlow.aspx", location);
        }

        [Fact]
        public async Task TheEnergyDataPageSendsASensorsHistory()
        {
            Meteo("Grid", "kW", "2.75");
            new HBMeteo(Path.Combine(_site.DataRoot, "Sensors", "Meteo", "Grid")).UpdateHistoryValues();

            string answer = await GetMeteoData("{\\\"meteoEntryName\\\":\\\"Grid\\\",\\\"date\\\":\\\"" + System.DateTime.Now.AddMinutes(1).ToString("s")
                + "\\\",\\\"timeSpan\\\":\\\"TwoHours\\\",\\\"aggregate\\\":\\\"Mean\\\"}");

            Assert.Contains("2.75", answer);
            Assert.DoesNotContain("\\\"error\\\":\\\"", answer);
        }

        [Fact]
        public async Task TheEnergyDataPageRefusesASensorThatIsNotThere()
        {
            string answer = await GetMeteoData("{\\\"meteoEntryName\\\":\\\"Nowhere\\\"}");

            Assert.Contains("Invalid EntryName for Meteo", answer);
        }

        [Fact]
        public async Task TheOverviewChartsTodaysValuesOfItsSensors()
        {
            Meteo("Mains", "W", "1500");
            Meteo("Household", "W", "900");
            _site.WriteProperty("Controls/ProductionConsumption", "Meteos", "Mains;true\nHousehold");
            new HBMeteo(Path.Combine(_site.DataRoot, "Sensors", "Meteo", "Mains")).UpdateHistoryValues();
            new HBMeteo(Path.Combine(_site.DataRoot, "Sensors", "Meteo", "Household")).UpdateHistoryValues();

            string page = await _site.NewClient().GetStringAsync(Energy + "Energy.aspx");

            Assert.Contains("drawArea('energyOverview'", page);
            // Both sensors' points: the home's value counts from its own record on (0 before).
            Assert.Matches(@"&Mains\|-1500\*Household\|(900|0;[^']*\|-1500\*\|900)'", page);
        }

        [Fact]
        public async Task EnergyFedIntoTheGridIsShownAsSold()
        {
            // The feed-in meter is inverted, so its reading counts as energy sold to the grid.
            Meteo("FeedIn", "W", "36000000");
            Meteo("HomeUse", "W", "900");
            _site.WriteProperty("Controls/ProductionConsumption", "Meteos", "FeedIn;true\nHomeUse");
            new HBMeteo(Path.Combine(_site.DataRoot, "Sensors", "Meteo", "FeedIn")).UpdateHistoryValues();
            new HBMeteo(Path.Combine(_site.DataRoot, "Sensors", "Meteo", "HomeUse")).UpdateHistoryValues();

            string page = await _site.NewClient().GetStringAsync(Energy + "Energy.aspx");

            Assert.Matches(@"LabelEnergySold""[^>]*>\d+[.,]\d\d KW<", page);
        }

        [Fact]
        public async Task GoingBackADayKeepsItsSummaryAndOnlyThenOffersTheWayForward()
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(Energy + "Energy.aspx");
            Assert.DoesNotContain("ButtonDayForwoard", page);

            page = await Send(client, Energy + "Energy.aspx", page, @"\$DayBack");

            Assert.Contains("ButtonDayForwoard", page);
            string day = System.DateTime.Today.AddDays(-1).ToString("yyyy-MM-dd");
            Assert.True(Directory.Exists(Path.Combine(_site.DataRoot, "Controls", "ProductionConsumption", "Summary", day)));
        }

        private async Task<string> GetMeteoData(string data)
        {
            HttpResponseMessage response = await _site.NewClient().PostAsync(Energy + "AjaxEnergy.aspx/GetMeteoData",
                new StringContent("{\"data\":\"" + data + "\"}", Encoding.UTF8, "application/json"));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, response.StatusCode + answer);
            return answer;
        }
    }
}
