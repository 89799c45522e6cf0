using System.Collections.Generic;
using System.IO;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.ZeroConfig
{
    /// <summary>
    /// The bulk insert ~/Panels/Computer/ZeroConfig/PopUpBulkInsert.aspx (161) with a
    /// BulkInsertControl row (054) per device the interfaces discovered.
    /// </summary>
    [Collection("Site")]
    public class BulkInsertTests
    {
        private const string Page = "Panels/Computer/ZeroConfig/PopUpBulkInsert.aspx";
        private const string Queue = "Controls/ZeroConfig/NewDeviceQueue/";
        private readonly SiteFixture _site;

        public BulkInsertTests(SiteFixture site)
        {
            _site = site;
            // The relay template the zero-config tests copy into the site's templates.
            new ZeroConfigTests(site);
        }

        [Fact]
        public async Task TheTickedDevicesBecomeNodesOnTheChosenMap()
        {
            QueueRelay("KissNet_0061", "Porch lamp");
            var client = new AssistantClient(_site);

            await client.Click(Page, "ButtonInsertAll$ImageButton",
                new Dictionary<string, string> { ["0061$InsertCheckBox"] = "on", ["0061$ListBoxMaps"] = "Lost_And_Found" });

            Assert.Equal("Porch lamp", client.Read("Actors/Relais/KissNet__0061", "Description"));
            Assert.Equal("Lost_And_Found", client.Read("Actors/Relais/KissNet__0061", "PosP"));
            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, Queue, "KissNet_0061")));
        }

        [Fact]
        public async Task ATickedDeviceWithoutADescriptionIsNotInserted()
        {
            QueueRelay("KissNet_0062", "");
            var client = new AssistantClient(_site);

            await client.Click(Page, "ButtonInsertAll$ImageButton",
                new Dictionary<string, string> { ["0062$InsertCheckBox"] = "on", ["0062$ListBoxMaps"] = "Lost_And_Found" });

            Assert.False(Directory.Exists(Path.Combine(_site.DataRoot, "Actors/Relais/KissNet__0062")));
            Assert.True(Directory.Exists(Path.Combine(_site.DataRoot, Queue, "KissNet_0062")));
        }

        [Fact]
        public async Task TheRowsAddSectionButtonAnswersThePage()
        {
            QueueRelay("KissNet_0063", "Shed lamp");
            var client = new AssistantClient(_site);

            // The row's handler updates its panel; the page comes back, not the error page.
            string page = await client.Click(Page, "0063$NewMapAdd$ImageButton",
                new Dictionary<string, string> { ["0063$ListBoxMaps"] = "SampleMap" });

            Assert.Contains("Shed lamp", page);
        }

        private void QueueRelay(string name, string title)
        {
            _site.WriteProperty(Queue + name, "Interface", "KissNet");
            _site.WriteProperty(Queue + name, "ZeroConfigType", "Relay");
            _site.WriteProperty(Queue + name, "DeviceIdString", name.Substring(name.IndexOf('_') + 1));
            _site.WriteProperty(Queue + name, "DisplayTitle", title);
            _site.WriteProperty(Queue + name + "/Parameters", "Address", name.Substring(name.IndexOf('_') + 1).TrimStart('0'));
        }
    }
}
