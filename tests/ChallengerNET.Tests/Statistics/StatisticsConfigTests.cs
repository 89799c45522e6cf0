using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;
using static ChallengerNET.Tests.Energy.Browser;

namespace ChallengerNET.Tests.Statistics
{
    /// <summary>
    /// The statistics configuration (134, 165) and the statistics tile pop-up (088, 157) in the served site,
    /// operated by their buttons.
    /// </summary>
    [Collection("Site")]
    public class StatisticsConfigTests
    {
        private const string Folder = "Panels/Computer/Assistants/Statistics/";
        private readonly SiteFixture _site;

        public StatisticsConfigTests(SiteFixture site)
        {
            _site = site;
        }

        /// <summary>
        /// A CSV picker as its creation leaves it, with one file of records.
        /// </summary>
        private string Picker(string name)
        {
            string node = "Controls/Statistics/CSVPickers/" + name;
            _site.WriteProperty(node, "FileNameFormat", "yyyy-MM-dd");
            Directory.CreateDirectory(Path.Combine(_site.DataRoot, node, "Values"));
            _site.WriteProperty(node + "/Files", "2026-12-01", "Zeitstempel;Zeit;kW;\n1;2;3;");
            File.Move(Path.Combine(_site.DataRoot, node, "Files", "2026-12-01.txt"), Path.Combine(_site.DataRoot, node, "Files", "2026-12-01.csv"));
            return Path.Combine(_site.DataRoot, node);
        }

        [Fact]
        public async Task ClickingAPickersTileShowsItsFilesInThePopUp()
        {
            Picker("Tile");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(Folder + "Statistics.aspx");
            string tile = System.Text.RegularExpressions.Regex.Match(page, @"(ctl\d+)_LabelName"">Tile<").Groups[1].Value;

            page = await Send(client, Folder + "Statistics.aspx", page, tile + @"\$ImageButton");

            Assert.Contains(">2026-12-01</span>", page);
        }

        [Fact]
        public async Task AValueAddedToAPickerAndConfiguredLandsInTheDataRoot()
        {
            string picker = Picker("Values");
            string url = Folder + "ConfigCSVPicker.aspx?csv=Values";
            HttpClient client = _site.NewClient();

            string page = await Send(client, url, null, @"CreateNewValue\$ImageButton");
            await Send(client, url, page, @"PopUpTwo\$SaveClicked\$ImageButton",
                new Dictionary<string, string> { [@"PopUpTwo\$InputTextbox"] = "Power", [@"PopUpTwo\$InputTextboxTwo"] = "kW" }, HttpStatusCode.Found);
            string location = await Send(client, url, null, @"\$newEditButtonClick", null, HttpStatusCode.Found);
            Assert.EndsWith("ConfigCSVValue.aspx?CSV=Values&CSVVALUE=Power", location);

            string value = Folder + "ConfigCSVValue.aspx?CSV=Values&CSVVALUE=Power";
            await Send(client, value, null, @"ButtonSave1\$ImageButton", new Dictionary<string, string>
            {
                [@"TextBoxDesc"] = "House", [@"TextBoxPath"] = @"sensors\meters\House\Consumption\actvalue",
            }, HttpStatusCode.Found);

            string node = Path.Combine(picker, "Values", "Power");
            Assert.Equal("kW", File.ReadAllText(Path.Combine(node, "ColumnTitle.txt")).TrimStart('\uFEFF'));
            Assert.Equal("House", File.ReadAllText(Path.Combine(node, "Description.txt")).TrimStart('\uFEFF'));
            Assert.Equal(@"sensors\meters\House\Consumption\actvalue", File.ReadAllText(Path.Combine(node, "HBPath.txt")).TrimStart('\uFEFF'));
        }

        [Fact]
        public async Task AValueWithBothARuleAndAPathIsRefused()
        {
            string picker = Picker("Both");
            _site.WriteProperty("Controls/Statistics/CSVPickers/Both/Values/Power", "ColumnTitle", "kW");
            string value = Folder + "ConfigCSVValue.aspx?CSV=Both&CSVVALUE=Power";
            HttpClient client = _site.NewClient();

            await Send(client, value, null, @"ButtonSave1\$ImageButton", new Dictionary<string, string>
            {
                [@"RulePrg\$Prg"] = "Value = 1", [@"TextBoxPath"] = @"sensors\meters\House\Consumption\actvalue",
            }, HttpStatusCode.Found);

            Assert.False(File.Exists(Path.Combine(picker, "Values", "Power", "HBPath.txt")));
            Assert.False(File.Exists(Path.Combine(picker, "Values", "Power", "Rule.txt")));
        }

        [Fact]
        public async Task ASecondValueWithTheSameColumnTitleIsRefused()
        {
            string picker = Picker("Twice");
            _site.WriteProperty("Controls/Statistics/CSVPickers/Twice/Values/Power", "ColumnTitle", "kW");
            string url = Folder + "ConfigCSVPicker.aspx?csv=Twice";
            HttpClient client = _site.NewClient();

            string page = await Send(client, url, null, @"CreateNewValue\$ImageButton");
            page = await Send(client, url, page, @"PopUpTwo\$SaveClicked\$ImageButton",
                new Dictionary<string, string> { [@"PopUpTwo\$InputTextbox"] = "Energy", [@"PopUpTwo\$InputTextboxTwo"] = "kW" });

            Assert.Contains("altavioAlert(", page);
            Assert.False(Directory.Exists(Path.Combine(picker, "Values", "Energy")));
        }

        [Fact]
        public async Task AGraphicsSizeSavedLandsInTheDataRoot()
        {
            _site.WriteProperty("Controls/Statistics/Graphics/Chart", "Type", "Graphic.Plain.A");
            string url = Folder + "ConfigGraphics.aspx?graphic=Chart";
            HttpClient client = _site.NewClient();

            await Send(client, url, null, @"ButtonSave1\$ImageButton", new Dictionary<string, string>
            {
                [@"TextBoxHeight"] = "300", [@"TextBoxWidth"] = "400px", [@"Prg\$Prg"] = "",
            });

            string node = Path.Combine(_site.DataRoot, "Controls", "Statistics", "Graphics", "Chart");
            Assert.Equal("300", File.ReadAllText(Path.Combine(node, "Height.txt")).TrimStart('\uFEFF'));
            Assert.Equal("400", File.ReadAllText(Path.Combine(node, "Width.txt")).TrimStart('\uFEFF'));
        }
    }
}
