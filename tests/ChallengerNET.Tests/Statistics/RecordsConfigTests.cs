using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;
using static ChallengerNET.Tests.Energy.Browser;

namespace ChallengerNET.Tests.Statistics
{
    /// <summary>
    /// The recordings' configuration (160 with 131's rows) in the served site, operated by its buttons.
    /// </summary>
    [Collection("Site")]
    public class RecordsConfigTests
    {
        private const string Page = "Panels/Computer/Assistants/LogAndRecord/ConfigRecords.aspx";
        private readonly SiteFixture _site;

        public RecordsConfigTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ARecordingCreatedAndDescribedLandsInTheDataRoot()
        {
            Directory.CreateDirectory(Path.Combine(_site.DataRoot, "Controls", "LogAndRecord"));
            HttpClient client = _site.NewClient();

            string location = await Send(client, Page, null, @"ButtonCreatenewInstance\$ImageButton",
                new Dictionary<string, string> { [@"\$TextBoxDescription"] = "Cellar log", [@"\$TextBoxPath"] = "cellar" }, HttpStatusCode.Found);
            Assert.Contains("ConfigRecords.aspx?selectedTab=", location);

            string tab = Page + location.Substring(location.IndexOf('?'));
            string page = await client.GetStringAsync(tab);
            string input = Regex.Match(page, "<input[^<>]*value=\"Cellar log\"[^<>]*>").Value;
            string box = Regex.Match(input, "name=\"([^\"]*DescriptionTextBox)\"").Groups[1].Value;
            Assert.NotEmpty(box);
            await Send(client, tab, page, @"ButtonSave1\$ImageButton", new Dictionary<string, string> { [Regex.Escape(box)] = "Cellar records" });

            string node = Path.Combine(_site.DataRoot, "Controls", "LogAndRecord", "Cellar_log");
            Assert.Equal("Cellar records", File.ReadAllText(Path.Combine(node, "Description.txt")).TrimStart('\uFEFF'));
            // The path box shows the data path as the recording resolves it, so saving stores it resolved.
            Assert.EndsWith("cellar", File.ReadAllText(Path.Combine(node, "DataPath.txt")));
        }

        [Fact]
        public async Task ASecondRecordingOfTheSameNameIsRefused()
        {
            _site.WriteProperty("Controls/LogAndRecord/Attic", "DataPath", "attic");
            HttpClient client = _site.NewClient();

            string page = await Send(client, Page, null, @"ButtonCreatenewInstance\$ImageButton",
                new Dictionary<string, string> { [@"\$TextBoxDescription"] = "Attic", [@"\$TextBoxPath"] = "elsewhere" });

            Assert.Contains("altavioAlert(", page);
            Assert.Equal("attic", File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "LogAndRecord", "Attic", "DataPath.txt")));
        }
    }
}
