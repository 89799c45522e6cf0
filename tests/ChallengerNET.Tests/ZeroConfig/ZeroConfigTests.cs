using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.ZeroConfig
{
    /// <summary>
    /// Devices the interfaces discovered (Controls/ZeroConfig/NewDeviceQueue), listed by
    /// ~/Panels/Computer/ZeroConfig/PopUpNewDevices.aspx and inserted by PopUpSingleInsert.aspx
    /// (161) as nodes made from their templates (SampleData/Templates).
    /// </summary>
    [Collection("Site")]
    public class ZeroConfigTests
    {
        private const string Queue = "Controls/ZeroConfig/NewDeviceQueue/";
        private readonly SiteFixture _site;

        public ZeroConfigTests(SiteFixture site)
        {
            _site = site;
            string templates = Path.Combine(Path.GetDirectoryName(site.DataRoot), "Templates", "Actors.Relais.Relay");
            if (!Directory.Exists(templates))
            {
                Directory.CreateDirectory(templates);
                foreach (string file in Directory.GetFiles(Path.Combine(SampleData(), "Templates", "Actors.Relais.Relay")))
                {
                    File.Copy(file, Path.Combine(templates, Path.GetFileName(file)));
                }
            }
        }

        [Fact]
        public async Task TheNewDevicesPopUpListsTheDiscoveredDevices()
        {
            QueueRelay("KissNet_0051", "Attic lamp");

            string page = await new AssistantClient(_site).Get("Panels/Computer/ZeroConfig/PopUpNewDevices.aspx");

            Assert.Contains(">Attic lamp</div>", page);
        }

        [Fact]
        public async Task InsertingADiscoveredDeviceMakesItANodeFromItsTemplate()
        {
            QueueRelay("KissNet_0042", "Cellar lamp");
            var client = new AssistantClient(_site);

            string answer = await client.Click("Panels/Computer/ZeroConfig/PopUpSingleInsert.aspx?Name=KissNet_0042", "ButtonInsert$ImageButton",
                new Dictionary<string, string> { ["TextBoxDesc"] = "Cellar lamp", ["ListBoxMaps"] = "Lost_And_Found" });

            Assert.Contains("ShowMap.aspx?map=Lost_And_Found", answer);
            Assert.Equal("Actors.Relais.Relay", client.Read("Actors/Relais/KissNet__0042", "Template"));
            Assert.Equal("Cellar lamp", client.Read("Actors/Relais/KissNet__0042", "Description"));
            Assert.Equal("42", client.Read("Actors/Relais/KissNet__0042", "Address"));
            Assert.Equal("Lost_And_Found", client.Read("Actors/Relais/KissNet__0042", "PosP"));
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, Queue, "KissNet_0042")));
        }

        [Fact]
        public async Task ADeviceThatIsNotInTheQueueIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/ZeroConfig/PopUpSingleInsert.aspx?Name=KissNet_9999");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.EndsWith("/Visi2/Errors/GeneralError.aspx", response.Headers.Location.ToString());
        }

        private void QueueRelay(string name, string title)
        {
            _site.WriteProperty(Queue + name, "Interface", "KissNet");
            _site.WriteProperty(Queue + name, "ZeroConfigType", "Relay");
            _site.WriteProperty(Queue + name, "DeviceIdString", name.Substring(name.IndexOf('_') + 1));
            _site.WriteProperty(Queue + name, "DisplayTitle", title);
            _site.WriteProperty(Queue + name + "/Parameters", "Address", name.Substring(name.IndexOf('_') + 1).TrimStart('0'));
        }

        private static string SampleData()
        {
            string dir = System.AppDomain.CurrentDomain.BaseDirectory;
            while (!Directory.Exists(Path.Combine(dir, "SampleData", "Templates")))
            {
                dir = Path.GetDirectoryName(dir);
            }
            return Path.Combine(dir, "SampleData");
        }
    }
}
