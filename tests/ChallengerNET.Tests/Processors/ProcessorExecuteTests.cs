using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Threading.Tasks;
using ChallengerNET.Tests.Panels;
using Xunit;

namespace ChallengerNET.Tests.Processors
{
    /// <summary>
    /// A processor made on the processors list and run by the Execute button of its settings
    /// (ConfigProcessor.aspx): the script engine's ProceedProcessor runs its program with its parameters.
    /// </summary>
    [Collection("Site")]
    public class ProcessorExecuteTests
    {
        private const string Folder = "Panels/Computer/Assistants/Processors/";
        private readonly SiteFixture _site;

        public ProcessorExecuteTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string node, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, node, name + ".txt")).Trim('\uFEFF', ' ', '\r', '\n');
        }

        private async Task Execute(string par1, string par2)
        {
            WebForm settings = await WebForm.OpenAsync(_site.NewClient(), Folder + "ConfigProcessor.aspx?Processor=Night");
            await settings.PostAsync(new Dictionary<string, string>
            {
                [settings.Field("PrgEntry$Prg")] = "If P1 = \"on\" Then\nRelaisOn P2\nElse\nRelaisOff P2\nEnd If",
                [settings.Field("TextBoxParamter1Value")] = par1,
                [settings.Field("TextBoxParamter2Value")] = par2,
            }, settings.Field("ButtonExecute$ImageButton"));
            Assert.True(settings.Response.StatusCode != HttpStatusCode.InternalServerError, settings.Body);
        }

        [Fact]
        public async Task ExecuteRunsTheProcessorsProgramWithItsParameters()
        {
            WebForm list = await WebForm.OpenAsync(_site.NewClient(), Folder + "Processors.aspx");
            await list.PostAsync(new Dictionary<string, string>(), list.Field("ButtonNewProcessor$ImageButton"));
            await list.PostAsync(new Dictionary<string, string> { [list.Field("PopUpNewProcessor$InputTextbox")] = "Night" }, list.Field("PopUpNewProcessor$SaveClicked$ImageButton"));
            Assert.Equal(HttpStatusCode.Found, list.Response.StatusCode);

            await Execute("on", "Garden pump");
            Assert.Equal("1", Read("Actors/Relais/Garden pump", "ProcValue"));
            Assert.Equal(string.Empty, Read("Controls/Processors/Night", "LastRun_Result"));
            await Execute("off", "Garden pump");
            Assert.Equal("0", Read("Actors/Relais/Garden pump", "ProcValue"));

            await Execute("on", "Nowhere");
            Assert.Contains("'Nowhere' not found", Read("Controls/Processors/Night", "LastRun_Result"));
        }
    }
}
