using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.Processors
{
    /// <summary>
    /// Step sequences (~/Panels/Computer/Assistants/SetProcess/): the list with a new sequence
    /// through its pop-up, a sequence's chain of steps, and its settings with a new step.
    /// </summary>
    [Collection("Site")]
    public class StepSequenceTests
    {
        private const string Folder = "Panels/Computer/Assistants/SetProcess/";

        private readonly SiteFixture _site;

        public StepSequenceTests(SiteFixture site)
        {
            _site = site;
        }

        private string ProcessesFolder
        {
            get { return Path.Combine(_site.DataRoot, "Controls", "Processes"); }
        }

        private async Task<HttpResponseMessage> CreateAsync(WebForm page, string name)
        {
            await page.ClickAsync(page.Field("ButtonNewProcess$ImageButton"));
            return await page.ClickAsync(page.Field("PopUpNewProcess$SaveClicked$ImageButton"),
                new Dictionary<string, string> { [page.Field("PopUpNewProcess$InputTextbox")] = name });
        }

        [Fact]
        public async Task ANewSequenceMakesItsNodeAndOpensIt()
        {
            _site.WriteProperty("Controls/Processes/Listed", "Description", "Listed sequence");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "Processes.aspx");
            Assert.Contains("Listed sequence", page.Html);

            HttpResponseMessage response = await CreateAsync(page, "NewSequence");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Contains("VisuProcess.aspx?Process=NewSequence", response.Headers.Location.ToString());
            Assert.True(Directory.Exists(Path.Combine(ProcessesFolder, "NewSequence")));
        }

        [Fact]
        public async Task ASequenceOfAnExistingNameIsRefused()
        {
            _site.WriteProperty("Controls/Processes/Twice", "Description", "Twice");
            int before = Directory.GetDirectories(ProcessesFolder).Length;
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "Processes.aspx");

            HttpResponseMessage response = await CreateAsync(page, "twice");

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("altavioAlert", page.Html);
            Assert.Equal(before, Directory.GetDirectories(ProcessesFolder).Length);
        }

        [Fact]
        public async Task TheSequencesPageShowsItsStepsInOrderWithTheActiveStep()
        {
            _site.WriteProperty("Controls/Processes/Visu", "FirstStep", "Open");
            _site.WriteProperty("Controls/Processes/Visu", "ActStep", "Close");
            _site.WriteProperty("Controls/Processes/Visu/Steps/Close", "PrevStep", "Open");
            _site.WriteProperty("Controls/Processes/Visu/Steps/Open", "NextStep", "Close");

            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "VisuProcess.aspx?Process=Visu");

            int open = page.Html.IndexOf(">Open<");
            Assert.True(open > 0 && open < page.Html.IndexOf(">Close<"), page.Html);
            Assert.Contains("processStep activeStep", page.Html);
        }

        [Fact]
        public async Task ANewStepAtTheEndIsLinkedToTheLastStep()
        {
            _site.WriteProperty("Controls/Processes/Config/Steps/Start", "Description", "Start");
            _site.WriteProperty("Controls/Processes/Config", "FirstStep", "Start");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "ConfigProcess.aspx?Process=Config");

            HttpResponseMessage response = await page.ClickAsync(page.Field("ButtonNewProcessStep$ImageButton"), new Dictionary<string, string>
            {
                [page.Field("NewProcessStepTextBox")] = "Wait",
                [page.Field("NewProcessStepAtEndCheckBox")] = "on"
            });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            string steps = Path.Combine(ProcessesFolder, "Config", "Steps");
            Assert.Equal("Wait", File.ReadAllText(Path.Combine(steps, "Start", "NextStep.txt")));
            Assert.Equal("Start", File.ReadAllText(Path.Combine(steps, "Wait", "PrevStep.txt")));
        }

        [Fact]
        public async Task ANewStepBetweenTwoStepsIsLinkedToBoth()
        {
            _site.WriteProperty("Controls/Processes/Insert", "FirstStep", "Open");
            _site.WriteProperty("Controls/Processes/Insert/Steps/Open", "NextStep", "Close");
            _site.WriteProperty("Controls/Processes/Insert/Steps/Close", "PrevStep", "Open");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "ConfigProcess.aspx?Process=Insert");

            HttpResponseMessage response = await page.ClickAsync(page.Field("ButtonNewProcessStep$ImageButton"), new Dictionary<string, string>
            {
                [page.Field("NewProcessStepTextBox")] = "Wait",
                [page.Field("NewPrevStepDropDown")] = "Open",
                [page.Field("NewNextStepDropDown")] = "Close"
            });

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            string steps = Path.Combine(ProcessesFolder, "Insert", "Steps");
            Assert.Equal("Wait", File.ReadAllText(Path.Combine(steps, "Open", "NextStep.txt")));
            Assert.Equal("Wait", File.ReadAllText(Path.Combine(steps, "Close", "PrevStep.txt")));
            Assert.Equal("Open", File.ReadAllText(Path.Combine(steps, "Wait", "PrevStep.txt")));
            Assert.Equal("Close", File.ReadAllText(Path.Combine(steps, "Wait", "NextStep.txt")));
        }

        [Fact]
        public async Task SwitchingASequenceOnEntersItsFirstStep()
        {
            _site.WriteProperty("Controls/Processes/Run", "FirstStep", "Begin");
            _site.WriteProperty("Controls/Processes/Run", "AbortStep", "End");
            _site.WriteProperty("Controls/Processes/Run/Steps/Begin", "Prg_Entry", "RelaisOn \"Sequence lamp\"");
            _site.WriteProperty("Controls/Processes/Run/Steps/End", "PrevStep", "Begin");
            _site.WriteProperty("Actors/Relais/Sequence lamp", "Description", "Sequence lamp");
            _site.WriteProperty("Controls/Processes/Run", "Description", "Run sequence");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "Processes.aspx");
            // The switch in the row that follows the sequence's title.
            string on = Regex.Match(page.Html.Substring(page.Html.IndexOf("Run sequence")), "name=\"([^\"]*EntryActive\\$BoolOnButton)\"").Groups[1].Value;

            await page.PostAsync(new Dictionary<string, string> { [WebUtility.HtmlDecode(on)] = string.Empty });

            Assert.Equal("Begin", File.ReadAllText(Path.Combine(ProcessesFolder, "Run", "ActStep.txt")));
            Assert.Equal("1", File.ReadAllText(Path.Combine(_site.DataRoot, "Actors", "Relais", "Sequence lamp", "ProcValue.txt")));
        }

        [Fact]
        public async Task SavingTheSettingsWritesTheSequenceAndItsSteps()
        {
            _site.WriteProperty("Controls/Processes/Save/Steps/Heat", "Description", "Heat");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "ConfigProcess.aspx?Process=Save");

            await page.ClickAsync(page.Field("ProcessTab$ButtonSave1$ImageButton"), new Dictionary<string, string>
            {
                [page.Field("ScanRateTextBox")] = "5 sec",
                [page.Field("TimeoutTextBox")] = "30s",
                [page.Field("DropDownFirstEntry")] = "Heat"
            });

            string process = Path.Combine(ProcessesFolder, "Save");
            Assert.Equal("5", File.ReadAllText(Path.Combine(process, "ScanRateInSec.txt")));
            Assert.Equal("Heat", File.ReadAllText(Path.Combine(process, "FirstStep.txt")));
            Assert.Equal("30", File.ReadAllText(Path.Combine(process, "Steps", "Heat", "Timeout_TimeInSec.txt")));
        }

        [Fact]
        public async Task DeletingAMiddleStepLinksItsNeighbours()
        {
            _site.WriteProperty("Controls/Processes/Delete", "FirstStep", "A");
            _site.WriteProperty("Controls/Processes/Delete/Steps/A", "NextStep", "B");
            _site.WriteProperty("Controls/Processes/Delete/Steps/B", "PrevStep", "A");
            _site.WriteProperty("Controls/Processes/Delete/Steps/B", "NextStep", "C");
            _site.WriteProperty("Controls/Processes/Delete/Steps/C", "PrevStep", "B");
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), Folder + "ConfigProcess.aspx?Process=Delete");
            // The sequence's own delete button comes first, then one per step in order A, B, C.
            string deleteB = Regex.Matches(page.Html, "name=\"([^\"]*ButtonDelete\\$ImageButton)\"")[2].Groups[1].Value;

            await page.ClickAsync(WebUtility.HtmlDecode(deleteB));

            string steps = Path.Combine(ProcessesFolder, "Delete", "Steps");
            Assert.False(Directory.Exists(Path.Combine(steps, "B")));
            Assert.Equal("C", File.ReadAllText(Path.Combine(steps, "A", "NextStep.txt")));
            Assert.Equal("A", File.ReadAllText(Path.Combine(steps, "C", "PrevStep.txt")));
        }
    }
}
