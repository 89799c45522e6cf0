using System;
using System.IO;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meteo;
using Xunit;

namespace ChallengerNET.Tests.Energy
{
    /// <summary>
    /// The energy flow (082) with a sensor with history chosen for it, and the mobile energy flow (171).
    /// </summary>
    [Collection("Site")]
    public class EnergyFlowTests
    {
        private readonly SiteFixture _site;

        public EnergyFlowTests(SiteFixture site)
        {
            _site = site;
        }

        private HBMeteoHistoryAvro Meteo(string name, string unit, string value)
        {
            _site.WriteProperty("Sensors/Meteo/" + name, "Unit", unit);
            _site.WriteProperty("Sensors/Meteo/" + name, "HistoryVersion", "10");
            _site.WriteProperty("Sensors/Meteo/" + name, "ActValue", value);
            HBMeteoHistoryAvro history = new HBMeteo(Path.Combine(_site.DataRoot, "Sensors", "Meteo", name)).HistoryDataAvro;
            history.MakePath();
            return history;
        }

        [Fact]
        public async Task TheEnergyFlowShowsTheWeekValuesOfItsSolarSensor()
        {
            HBMeteoHistoryAvro history = Meteo("Solar panels", "kW", "3.5");
            DateTime day = DateTime.UtcNow.Date.AddDays(-2);
            history.WriteRecord(new HBValueRecord { Timestamp = day.AddHours(10), Value = 2 }, day.AddHours(10));
            history.WriteRecord(new HBValueRecord { Timestamp = day.AddHours(34), Value = 4 }, day.AddHours(34));
            foreach (string name in new[] { "MeteoNet", "MeteoBat", "MeteoBatLevel", "MaxForScale" })
            {
                _site.WriteProperty("Controls/EnergyFlow", name, "");
            }
            _site.WriteProperty("Controls/EnergyFlow", "MeteoSol", "Solar panels");

            string page = await _site.NewClient().GetStringAsync("Panels/Computer/Assistants/Energy/EnergyFlow.aspx");

            // The two days' averages, scaled to the largest (15): 2 gives 7, 4 gives 15.
            Assert.Matches("Graph_Sol_01h[^<>]*><path d=\"M0 357.92 L7[.,]00 357.92\"", page);
            Assert.Matches("Graph_Sol_02h[^<>]*><path d=\"M0 357.92 L15[.,]00 357.92\"", page);
            Assert.Matches("3[.,]50 kW", page);
        }

        [Fact]
        public async Task TheMobileEnergyFlowShowsTodaysProductionAndConsumption()
        {
            // The same moment for both: one point, 900 kWmin bought (the grid inverted) of 3600 used.
            DateTime now = DateTime.UtcNow.AddMinutes(-1);
            Meteo("Mains meter", "W", "-900000").WriteRecord(new HBValueRecord { Timestamp = now, Value = -900000 }, now);
            Meteo("House use", "W", "3600000").WriteRecord(new HBValueRecord { Timestamp = now, Value = 3600000 }, now);
            _site.WriteProperty("Controls/ProductionConsumption", "Meteos", "Mains meter;true\nHouse use");

            string page = await _site.NewClient().GetStringAsync("mobile/Assistants/EnergyFlow.aspx");

            Assert.Matches("75[.,]00%", page);
            Assert.Matches("10[.,]0 / 2[.,]5 / ", page);
        }

        [Fact]
        public async Task TheMobileEnergyFlowCountsTheLast24Hours()
        {
            // 900 bought of 3600 used half an hour inside the last 24 hours, 1800 of 3600 half an hour before them.
            DateTime inside = DateTime.UtcNow.AddHours(-23.5), before = DateTime.UtcNow.AddHours(-24.5);
            HBMeteoHistoryAvro mains = Meteo("Den mains meter", "W", "-900000");
            mains.WriteRecord(new HBValueRecord { Timestamp = before, Value = -1800000 }, before);
            mains.WriteRecord(new HBValueRecord { Timestamp = inside, Value = -900000 }, inside);
            HBMeteoHistoryAvro use = Meteo("Den use", "W", "3600000");
            use.WriteRecord(new HBValueRecord { Timestamp = before, Value = 3600000 }, before);
            use.WriteRecord(new HBValueRecord { Timestamp = inside, Value = 3600000 }, inside);
            _site.WriteProperty("Controls/ProductionConsumption", "Meteos", "Den mains meter;true\nDen use");

            string page = await _site.NewClient().GetStringAsync("mobile/Assistants/EnergyFlow.aspx");

            Assert.Matches("75[.,]00%", page);
            Assert.Matches("10[.,]0 / 2[.,]5 / ", page);
        }

        [Fact]
        public async Task TheMobileEnergyFlowsValuesAnswerTheFixedLineWhenFourSensorsAreNotConfigured()
        {
            Meteo("Mains meter", "W", "-900000");
            Meteo("House use", "W", "3600000");
            _site.WriteProperty("Controls/ProductionConsumption", "Meteos", "Mains meter;true\nHouse use");

            HttpResponseMessage response = await _site.NewClient().PostAsync("mobile/Assistants/EnergyFlow.aspx/UpdateValues",
                new StringContent("{}", Encoding.UTF8, "application/json"));
            string answer = await response.Content.ReadAsStringAsync();

            Assert.Contains("-0.08;1.0;0.0;1;3;86;0;", answer);
            Assert.Contains("ArgumentOutOfRangeException", answer);
        }
    }
}
