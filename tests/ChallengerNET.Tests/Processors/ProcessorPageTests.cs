using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.Processors
{
    /// <summary>
    /// A processor's page (VisuProcessor.aspx, where a new processor opens) and its settings
    /// (ConfigProcessor.aspx with the program editor), opened with ?Processor=name as the callers do.
    /// </summary>
    [Collection("Site")]
    public class ProcessorPageTests
    {
        private const string Folder = "Panels/Computer/Assistants/Processors/";

        private readonly SiteFixture _site;

        public ProcessorPageTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string processor, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "Processors", processor, name + ".txt"));
        }

        [Fact]
        public async Task SavingAParameterOnTheProcessorPageWritesItIntoTheNode()
        {
            _site.WriteProperty("Controls/Processors/Setpoint", "Par1_Description", "Set point");
            _site.WriteProperty("Controls/Processors/Setpoint", "Par1_Value", "20");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "VisuProcessor.aspx?Processor=Setpoint");
            Assert.Contains("Set point = ", page.Html);
            // The first round button under the parameters is the ok (save) button.
            string save = WebUtility.HtmlDecode(Regex.Match(page.Html, "name=\"([^\"]*altaVioButton\\$ImageButton)\"").Groups[1].Value);

            HttpResponseMessage response = await page.ClickAsync(save,
                new Dictionary<string, string> { [page.Field("TextBoxParamter1Value")] = "22.5" });

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal("22.5", Read("Setpoint", "Par1_Value"));
        }

        [Fact]
        public async Task SavingTheProgramInTheSettingsWritesItIntoTheNode()
        {
            _site.WriteProperty("Controls/Processors/Thermostat", "Description", "Heating control");
            _site.WriteProperty("Controls/Processors/Thermostat", "Prg", "x = 1");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "ConfigProcessor.aspx?Processor=Thermostat");
            Assert.Contains("x = 1", page.Html);

            await page.ClickAsync(page.Field("ProcessorTab$ButtonSave1$ImageButton"), new Dictionary<string, string>
            {
                [page.Field("PrgEntry$Prg")] = "x = 2",
                [page.Field("ScanRateTextBox")] = "30"
            });

            Assert.Equal("x = 2", Read("Thermostat", "Prg"));
            Assert.Equal("30", Read("Thermostat", "IntervalInSec"));
            Assert.Equal("Heating control", Read("Thermostat", "Description"));
        }

        [Fact]
        public async Task TheCountdownTimerWaitsTheSecondsLeftBeforeTheNextRun()
        {
            // A running manager (fresh heartbeat) and a processor that ran just now with a 60 s interval.
            string now = System.DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss");
            _site.WriteProperty("System/ProcessControl/_Main/HouseBaseManager", "Heartbeat", now);
            _site.WriteProperty("Controls/Processors/Pump timer", "IntervalInSec", "60");
            _site.WriteProperty("Controls/Processors/Pump timer", "LastRun", now);
            try
            {
                WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "VisuProcessor.aspx?Processor=Pump+timer");

                Match interval = Regex.Match(page.Html, "\"interval\":(\\d+)");
                Assert.True(interval.Success, page.Html);
                Assert.InRange(int.Parse(interval.Groups[1].Value), 50000, 60000);
            }
            finally
            {
                _site.DeleteProperty("System/ProcessControl/_Main/HouseBaseManager", "Heartbeat");
            }
        }
    }
}
