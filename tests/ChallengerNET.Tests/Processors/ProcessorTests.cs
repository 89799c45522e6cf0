using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Scenes;
using Xunit;

namespace ChallengerNET.Tests.Processors
{
    /// <summary>
    /// The processors list (~/Panels/Computer/Assistants/Processors/Processors.aspx): its rows, a new
    /// processor through its pop-up.
    /// </summary>
    [Collection("Site")]
    public class ProcessorTests
    {
        private const string ProcessorsPage = "Panels/Computer/Assistants/Processors/Processors.aspx";

        private readonly SiteFixture _site;

        public ProcessorTests(SiteFixture site)
        {
            _site = site;
        }

        private string ProcessorsFolder
        {
            get { return Path.Combine(_site.DataRoot, "Controls", "Processors"); }
        }

        private async Task<HttpResponseMessage> CreateAsync(WebForm page, string name)
        {
            await page.ClickAsync(page.Field("ButtonNewProcessor$ImageButton"));
            return await page.ClickAsync(page.Field("PopUpNewProcessor$SaveClicked$ImageButton"),
                new Dictionary<string, string> { [page.Field("PopUpNewProcessor$InputTextbox")] = name });
        }

        [Fact]
        public async Task TheListShowsEachProcessorNode()
        {
            _site.WriteProperty("Controls/Processors/Listed", "Description", "Listed processor");

            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ProcessorsPage);

            Assert.Contains("Listed processor", page.Html);
        }

        [Fact]
        public async Task ANewProcessorMakesItsNodeAndOpensIt()
        {
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ProcessorsPage);

            HttpResponseMessage response = await CreateAsync(page, "NewProcessor");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Contains("VisuProcessor.aspx?Processor=NewProcessor", response.Headers.Location.ToString());
            Assert.True(Directory.Exists(Path.Combine(ProcessorsFolder, "NewProcessor")));
        }

        [Fact]
        public async Task AProcessorOfAnExistingNameIsRefused()
        {
            _site.WriteProperty("Controls/Processors/Twice", "Description", "Twice");
            int before = Directory.GetDirectories(ProcessorsFolder).Length;
            WebForm page = await WebForm.OpenAsync(_site.NewClient(), ProcessorsPage);

            HttpResponseMessage response = await CreateAsync(page, "Twice");

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("altavioAlert(", page.Html);
            Assert.Equal(before, Directory.GetDirectories(ProcessorsFolder).Length);
        }
    }
}
