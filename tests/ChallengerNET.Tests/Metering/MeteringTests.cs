using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;
using static ChallengerNET.Tests.Energy.Browser;

namespace ChallengerNET.Tests.Metering
{
    /// <summary>
    /// The metering configuration (101 with 058's tabs, 037's rows and 066's manual-data pop-up) and
    /// the CSV download (134) in the served site, operated by their buttons.
    /// </summary>
    [Collection("Site")]
    public class MeteringTests
    {
        private const string Metering = "Panels/Computer/Assistants/Metering/ConfigMetering.aspx";
        private readonly SiteFixture _site;

        public MeteringTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task AValueAddedByHandIsStoredAndTheCsvDownloadHoldsIt()
        {
            _site.WriteProperty("Sensors/Meters/House", "Medium", "Electricity");
            HttpClient client = _site.NewClient();

            // House's own row: the other tests' electricity meters have rows too.
            string page = await client.GetStringAsync(Metering);
            string row = Regex.Match(page, @">House<.*?name=""([^""]*ElectricityTab\$[^""]*\$)AddValueManualy\$ImageButton""", RegexOptions.Singleline).Groups[1].Value;
            page = await Send(client, Metering, page, Regex.Escape(row) + @"AddValueManualy\$ImageButton");
            page = await Send(client, Metering, page, @"ElectricityTab\$[^""]*PopUpManualEntry\$Save\$ImageButton",
                new Dictionary<string, string> { [@"InputTextbox"] = "1234.5", [@"SelectButtons\$Selected"] = "CONSUMPTION" });

            string value = Path.Combine(_site.DataRoot, "Sensors", "Meters", "House", "Consumption");
            Assert.Equal("1234.5", File.ReadAllText(Path.Combine(value, "ActValue.txt")));
            string history = Path.Combine(value, "History", "InP1J.txt");
            Assert.Contains(";1234.5", File.ReadAllText(history));

            string csv = await client.GetStringAsync("Panels/Computer/Assistants/Statistics/GetCSV.aspx?File=" + Uri.EscapeDataString(history));
            Assert.Contains(";1234.5", csv);
        }

        [Fact]
        public async Task AValueWithoutItsKindIsRefused()
        {
            _site.WriteProperty("Sensors/Meters/Garden", "Medium", "Water");
            HttpClient client = _site.NewClient();

            string page = await Send(client, Metering + "?selectedTab=1", null, @"WaterTab\$[^""]*AddValueManualy\$ImageButton");
            page = await Send(client, Metering + "?selectedTab=1", page, @"WaterTab\$[^""]*PopUpManualEntry\$Save\$ImageButton", new Dictionary<string, string> { [@"InputTextbox"] = "7" });

            Assert.Contains("altavioAlert(", page);
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Sensors", "Meters", "Garden", "Consumption")));
        }

        [Fact]
        public async Task CreatingAMeterMakesItsNodeOnceOnly()
        {
            Directory.CreateDirectory(Path.Combine(_site.DataRoot, "Sensors", "Meters"));
            HttpClient client = _site.NewClient();
            string page = await Send(client, Metering, null, @"GasTab\$[^""]*ButtonCreateMetering\$ImageButton",
                new Dictionary<string, string> { [@"GasTab\$[^""]*TextBoxName"] = "Boiler" }, HttpStatusCode.Found);

            Assert.Contains("ConfigMetering.aspx?Mode=Gas", page);
            Assert.Equal("Gas", File.ReadAllText(Path.Combine(_site.DataRoot, "Sensors", "Meters", "Boiler", "Medium.txt")));

            page = await Send(client, Metering, null, @"GasTab\$[^""]*ButtonCreateMetering\$ImageButton",
                new Dictionary<string, string> { [@"GasTab\$[^""]*TextBoxName"] = "Boiler" });
            Assert.Contains("altavioAlert(", page);
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Sensors", "Meters", "Boiler_2")));
        }

        [Fact]
        public async Task TheStatisticsPageCreatesACsvPickerAndShowsItsTile()
        {
            const string Statistics = "Panels/Computer/Assistants/Statistics/Statistics.aspx";
            HttpClient client = _site.NewClient();

            string page = await Send(client, Statistics, null, @"\$CreateButton");
            page = await Send(client, Statistics, page, @"\$ButtonCreateCSV");
            await Send(client, Statistics, page, @"PopUpNewCSV\$SaveClicked\$ImageButton",
                new Dictionary<string, string> { [@"PopUpNewCSV\$InputTextbox"] = "Daily" }, HttpStatusCode.Found);

            string picker = Path.Combine(_site.DataRoot, "Controls", "Statistics", "CSVPickers", "Daily");
            Assert.Equal("yyyy-MM-dd", File.ReadAllText(Path.Combine(picker, "FileNameFormat.txt")));
            page = await client.GetStringAsync(Statistics);
            Assert.Contains(">Daily</span>", page);
        }
    }
}
