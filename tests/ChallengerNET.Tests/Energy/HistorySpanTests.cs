using System;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meteo;
using Xunit;

namespace ChallengerNET.Tests.Energy
{
    /// <summary>
    /// The energy monitor's week and the weather graph's seven days (082, 096, 151) read the sensor's history.
    /// </summary>
    [Collection("Site")]
    public class HistorySpanTests
    {
        private const string Assistants = "Panels/Computer/Assistants/";
        private readonly SiteFixture _site;

        public HistorySpanTests(SiteFixture site)
        {
            _site = site;
        }

        /// <summary>
        /// A sensor with Avro history holding the value given three days ago.
        /// </summary>
        private void Meteo(string name, float value)
        {
            _site.WriteProperty("Sensors/Meteo/" + name, "Unit", "kW");
            _site.WriteProperty("Sensors/Meteo/" + name, "HistoryVersion", "10");
            HBMeteoHistoryAvro history = new HBMeteo(Path.Combine(_site.DataRoot, "Sensors", "Meteo", name)).HistoryDataAvro;
            history.MakePath();
            DateTime time = DateTime.UtcNow.Date.AddDays(-3).AddHours(10);
            history.WriteRecord(new HBValueRecord { Timestamp = time, Value = value }, time);
            history.WriteRecord(new HBValueRecord { Timestamp = time.AddHours(1), Value = value }, time.AddHours(1));
        }

        [Fact]
        public async Task TheEnergyMonitorsWeekButtonGetsTheSensorsValues()
        {
            Meteo("Grid feed", 4.25f);
            Assert.Contains("value=\"Week\"", await _site.NewClient().GetStringAsync(Assistants + "Energy/EnergyMonitor.aspx"));

            string answer = await Post(Assistants + "Energy/AjaxEnergy.aspx/GetMeteoData", "data", "{\\\"meteoEntryName\\\":\\\"Grid feed\\\",\\\"date\\\":\\\""
                + DateTime.Today.AddDays(-3).ToString("s") + "\\\",\\\"timeSpan\\\":\\\"Week\\\",\\\"offset\\\":\\\"0\\\",\\\"aggregate\\\":\\\"Max\\\"}");

            Assert.Contains("4.25", answer);
            Assert.DoesNotContain("\\\"error\\\":\\\"", answer);
        }

        [Fact]
        public async Task TheWeatherGraphsSevenDaysSendTheHistory()
        {
            Meteo("Garden temperature", 47);

            string answer = await Post(Assistants + "SetMeteo/MeteoWebService.aspx/GetDataForDuration", "meteoData",
                "{\\\"meteoEntryName\\\":\\\"Garden temperature\\\",\\\"SelectedTimeSpan\\\":\\\"SevenDays\\\"}");

            Assert.Contains("|47", answer);
        }

        [Fact]
        public async Task TheWeatherGraphsSamplesKeepTheirHour()
        {
            Meteo("Cellar temperature", 12);
            DateTime time = DateTime.UtcNow.Date.AddDays(-3).AddHours(10).ToLocalTime();

            string answer = await Post(Assistants + "SetMeteo/MeteoWebService.aspx/GetDataForDuration", "meteoData",
                "{\\\"meteoEntryName\\\":\\\"Cellar temperature\\\",\\\"SelectedTimeSpan\\\":\\\"SevenDays\\\"}");

            Assert.Contains(time.ToString("yyyy-MM-dd HH:mm:ss"), answer);
            Assert.Contains(time.AddHours(1).ToString("yyyy-MM-dd HH:mm:ss"), answer);
        }

        private async Task<string> Post(string url, string name, string data)
        {
            HttpResponseMessage response = await _site.NewClient().PostAsync(url,
                new StringContent("{\"" + name + "\":\"" + data + "\"}", Encoding.UTF8, "application/json"));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, response.StatusCode + answer);
            return answer;
        }
    }
}
