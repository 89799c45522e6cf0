using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Threading.Tasks;
using ChallengerNET.Tests.Security;
using Xunit;

namespace ChallengerNET.Tests.InfoPanels
{
    /// <summary>
    /// The info panels (~/Panels/Computer/InfoPanel/): a new panel, its configuration and the
    /// info-app page, in the served site.
    /// </summary>
    [Collection("Site")]
    public class InfoPanelTests
    {
        private const string InfoPanel = "Panels/Computer/InfoPanel/";
        private readonly SiteFixture _site;

        public InfoPanelTests(SiteFixture site)
        {
            _site = site;
        }

        private string Panel(string name)
        {
            return Path.Combine(_site.DataRoot, "Panels", "PC_InfoWeb", name);
        }

        private static string Read(string folder, string name)
        {
            string file = Path.Combine(folder, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).Trim('\uFEFF') : null;
        }

        private async Task<WebForm> NewPanelAsync(string name, string description)
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), InfoPanel + "PopUpNewInfoPanel.aspx");
            await form.ClickAsync("ButtonSave", new Dictionary<string, string>
            {
                ["TextBoxName"] = name,
                ["TextBoxDescription"] = description,
            });
            return form;
        }

        [Fact]
        public async Task ANewPanelIsCreatedAndItsNameIsNotTakenTwice()
        {
            WebForm form = await NewPanelAsync("Forecast", "Weather");

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Equal("Weather", Read(Panel("Forecast"), "Description"));
            Assert.Contains("top.location.href", form.Body);

            WebForm again = await NewPanelAsync("Forecast", "Other");

            Assert.Equal(HttpStatusCode.OK, again.Response.StatusCode);
            Assert.DoesNotContain("top.location.href", again.Body);
            Assert.Equal("Weather", Read(Panel("Forecast"), "Description"));
        }

        [Fact]
        public async Task APanelWithoutDescriptionIsNamedAfterItsFolder()
        {
            await NewPanelAsync("News", "");

            Assert.Equal("News", Read(Panel("News"), "Description"));
        }

        [Fact]
        public async Task TheConfigurationSavesTheSiteAddressAndItsParameters()
        {
            _site.WriteProperty(Path.Combine("Panels", "PC_InfoWeb", "Traffic"), "Description", "Traffic");
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), InfoPanel + "EditInfoPanel.aspx?panel=Traffic&back=x");
            Assert.Contains("value=\"Traffic\"", form.Body);

            await form.ClickAsync("ButtonSave", new Dictionary<string, string>
            {
                ["TextBoxDescription"] = "Traffic news",
                ["TextBoxSiteUrl"] = "http://127.0.0.1/traffic?road=#P1#",
                ["TextBoxP1"] = "A1",
                ["TextBoxWidth"] = "640",
            });

            Assert.Equal("Traffic news", Read(Panel("Traffic"), "Description"));
            Assert.Equal("http://127.0.0.1/traffic?road=#P1#", Read(Panel("Traffic"), "SiteUrl"));
            Assert.Equal("A1", Read(Panel("Traffic"), "P1"));
            Assert.Equal("640", Read(Panel("Traffic"), "Width"));
            Assert.Null(Read(Panel("Traffic"), "P2"));
        }

        [Fact]
        public async Task AConfigurationWithoutAddressOrScriptIsNotSaved()
        {
            _site.WriteProperty(Path.Combine("Panels", "PC_InfoWeb", "Empty"), "Description", "Empty");
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), InfoPanel + "EditInfoPanel.aspx?panel=Empty&back=x");

            await form.ClickAsync("ButtonSave", new Dictionary<string, string> { ["TextBoxDescription"] = "Changed" });

            Assert.Equal("Empty", Read(Panel("Empty"), "Description"));
            Assert.DoesNotContain("location.href = 'x'", form.Body);
        }

        [Fact]
        public async Task TheInfoAppPageOpensWithoutItsCatalogue()
        {
            var response = await _site.NewClient().GetAsync(InfoPanel + "NewInfoPanel.aspx");

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("class=\"oneliner\"", await response.Content.ReadAsStringAsync());
        }
    }
}
