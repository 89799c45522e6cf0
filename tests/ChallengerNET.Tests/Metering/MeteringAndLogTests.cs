using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Metering
{
    /// <summary>
    /// The metering, energy and log pages in the served site, opened with the query their
    /// callers send and operated by their buttons.
    /// </summary>
    [Collection("Site")]
    public class MeteringAndLogTests
    {
        private const string Assistants = "Panels/Computer/Assistants/";
        private readonly SiteFixture _site;

        public MeteringAndLogTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheMeterConfigurationSavesTheMetersSettings()
        {
            _site.WriteProperty("Sensors/Meters/Heat pump", "Description", "Heat pump meter");

            string page = await Get(Assistants + "Metering/ConfigMeter.aspx?Meter=" + Uri.EscapeDataString("Heat pump"));
            Assert.Contains("Heat pump meter", page);

            await Click(Assistants + "Metering/ConfigMeter.aspx?Meter=" + Uri.EscapeDataString("Heat pump"), "MeterTab$ButtonSave1$ImageButton",
                new Dictionary<string, string> { ["TextBoxInterval"] = "60", ["TextBoxAddressConsumption"] = "1/2/3" });

            Assert.Equal("60", Read("Sensors/Meters/Heat pump", "ReadIntervalSec"));
            Assert.Equal("1/2/3", Read("Sensors/Meters/Heat pump", "AddressConsumption"));
            Assert.Equal("Heat pump meter", Read("Sensors/Meters/Heat pump", "Description"));
        }

        [Fact]
        public async Task TheMeterConfigurationOfAnUnknownMeterSavesNothing()
        {
            _site.WriteProperty("Sensors/Meters/Water", "Description", "Water meter");

            await Click(Assistants + "Metering/ConfigMeter.aspx?Meter=Gas", "MeterTab$ButtonSave1$ImageButton");

            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Sensors/Meters/Gas")));
        }

        [Fact]
        public async Task TheAnalyzerLogShowsTheInterfacesLogLines()
        {
            WriteLog("Interface_KNXShow", "Log-2020-01-15.txt", ">;15.01.2020 10:00:00;>>>;Telegram;Write 1/2/3;value=1");

            string page = await Get(Assistants + "AnalyzerLog/ShowAnalyzerLog.aspx?interface=KNXShow");
            Assert.Contains("15.01.2020", page);

            string answer = await Click(Assistants + "AnalyzerLog/ShowAnalyzerLog.aspx?interface=KNXShow", "ButtonRefresh$ImageButton",
                new Dictionary<string, string> { ["ListBoxLogFiles"] = "Log-2020-01-15.txt" });
            Assert.Contains("Write 1/2/3", answer);
            Assert.Contains("class=\"data_out\"", answer);
        }

        [Fact]
        public async Task TheAnalyzerLogHeadsEveryCellOfALineWithOnlyTheFixedFields()
        {
            WriteLog("Interface_KNXPlain", "Log-2020-03-01.txt", ">;01.03.2020 10:00:00;<<<;Telegram;Read 1/2/5");

            string answer = await Click(Assistants + "AnalyzerLog/ShowAnalyzerLog.aspx?interface=KNXPlain", "ButtonRefresh$ImageButton",
                new Dictionary<string, string> { ["ListBoxLogFiles"] = "Log-2020-03-01.txt" });

            string head = Regex.Match(answer, "<thead>\\s*<tr>(.*?)</tr>", RegexOptions.Singleline).Groups[1].Value;
            string row = Regex.Match(answer, "<tr class=\"data_in\">(.*?)</tr>", RegexOptions.Singleline).Groups[1].Value;
            Assert.Contains("Read 1/2/5", row);
            Assert.Equal(Regex.Matches(row, "<td").Count, Regex.Matches(head, "<th").Count);
        }

        [Fact]
        public async Task TheAnalyzerLogDeletesTheChosenLogFile()
        {
            string file = WriteLog("Interface_KNXDelete", "Log-2020-02-01.txt", ">;01.02.2020 10:00:00;<<<;Telegram;Read 1/2/4");

            await Click(Assistants + "AnalyzerLog/ShowAnalyzerLog.aspx?interface=KNXDelete", "ButtonDelete$ImageButton",
                new Dictionary<string, string> { ["ListBoxLogFiles"] = "Log-2020-02-01.txt" }, HttpStatusCode.Found);

            Assert.False(File.Exists(file));
        }

        [Fact]
        public async Task TheAnalyzerLogShowsNoFolderOutsideTheLogFolder()
        {
            WriteLog("../Outside", "Log-2020-01-15.txt", ">;15.01.2020 10:00:00;>>>;Telegram;Secret 9/9/9");

            string page = await Get(Assistants + "AnalyzerLog/ShowAnalyzerLog.aspx?interface=" + Uri.EscapeDataString("../../Log/Outside"));

            Assert.DoesNotContain("Log-2020-01-15.txt", page);
            Assert.Contains("altavioAlert(", page);
        }

        [Fact]
        public async Task TheEnergyMonitorListsAndDeletesADashboard()
        {
            string dashboard = Path.Combine(_site.DataRoot, "Controls", "EnergyMonitor", "Dashboards", "Winter.txt");
            Directory.CreateDirectory(Path.GetDirectoryName(dashboard));
            File.WriteAllText(dashboard, "{\"DashboardName\":\"Winter\",\"TimeSpan\":0,\"EnergyMonitorMeters\":[]}");

            string page = await Get(Assistants + "Energy/EnergyMonitor.aspx");
            string option = Regex.Match(page, "<option[^>]*value=\"([^\"]*)\"[^>]*>Winter</option>").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(option), page);

            await Click(Assistants + "Energy/EnergyMonitor.aspx", "ButtonDelete$ImageButton",
                new Dictionary<string, string> { ["ListBoxDashboard"] = WebUtility.HtmlDecode(option) });

            Assert.False(File.Exists(dashboard));
        }

        [Fact]
        public async Task TheRecordingsPageOpens()
        {
            await Get(Assistants + "LogAndRecord/Records.aspx");
        }

        private string WriteLog(string folder, string name, string line)
        {
            string file = Path.Combine(_site.DataRoot, "Log", "Analyzer_Log", folder, name);
            Directory.CreateDirectory(Path.GetDirectoryName(file));
            File.WriteAllText(file, line + Environment.NewLine);
            return file;
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt"));
        }

        private async Task<string> Get(string url)
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(url);
            string page = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, response.StatusCode + " " + response.Headers.Location + page);
            return page;
        }

        /// <summary>
        /// Opens the page and posts it back as the browser does on a click on the button named
        /// (an image button is posted with its click position): every text and hidden field and chosen list entry of the
        /// page with its value, changed by the given values (matched by the end of the name).
        /// </summary>
        private async Task<string> Click(string url, string button, Dictionary<string, string> values = null, HttpStatusCode expected = HttpStatusCode.OK)
        {
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(url)).Content.ReadAsStringAsync();
            var form = new Dictionary<string, string>();
            foreach (Match input in Regex.Matches(page, "<input[^<>]*type=\"(?:text|hidden)\"[^<>]*>"))
            {
                string inputName = Regex.Match(input.Value, "name=\"([^\"]*)\"").Groups[1].Value;
                form[inputName] = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            foreach (Match select in Regex.Matches(page, "<select[^>]*name=\"([^\"]*)\"[^>]*>(.*?)</select>", RegexOptions.Singleline))
            {
                Match option = Regex.Match(select.Groups[2].Value, "<option[^>]*selected=\"selected\"[^>]*value=\"([^\"]*)\"");
                if (option.Success)
                {
                    form[select.Groups[1].Value] = WebUtility.HtmlDecode(option.Groups[1].Value);
                }
            }
            string name = Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(button) + ")\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(name), page);
            if (name.EndsWith("ImageButton"))
            {
                form[name + ".x"] = "5";
                form[name + ".y"] = "5";
            }
            else
            {
                form[name] = "x";
            }
            foreach (KeyValuePair<string, string> value in values ?? new Dictionary<string, string>())
            {
                form[Regex.Match(page, "name=\"([^\"]*" + Regex.Escape(value.Key) + ")\"").Groups[1].Value] = value.Value;
            }
            HttpResponseMessage response = await client.PostAsync(url, new FormUrlEncodedContent(form));
            string answer = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == expected, response.StatusCode + " " + response.Headers.Location + answer);
            return answer;
        }
    }
}
