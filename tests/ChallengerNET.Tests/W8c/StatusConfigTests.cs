using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using ChallengerNET.Tests.W7;
using Xunit;

namespace ChallengerNET.Tests.W8c
{
    /// <summary>
    /// The status configuration page (177) with one status tab (050) per status and one list entry
    /// row (178) per choice, in the served site.
    /// </summary>
    [Collection("Site")]
    public class StatusConfigTests
    {
        private const string ConfigStatus = "Panels/Computer/Assistants/Status/ConfigStatus.aspx";
        private readonly SiteFixture _site;

        public StatusConfigTests(SiteFixture site)
        {
            _site = site;
        }

        private string Status(string status)
        {
            return Path.Combine(_site.DataRoot, "Controls", "Status", status);
        }

        private static string Read(string folder, string name)
        {
            string file = Path.Combine(folder, name + ".txt");
            return File.Exists(file) ? File.ReadAllText(file).Trim('\uFEFF', ' ', '\r', '\n') : null;
        }

        /// <summary>
        /// Writes a status with its choices and opens the page; returns the page and the name prefix
        /// of the status's tab (found by its description box).
        /// </summary>
        private async Task<(WebForm Form, string Tab)> OpenAsync(string status, params string[] choices)
        {
            _site.WriteProperty("Controls/Status/" + status, "Description", status);
            foreach (string choice in choices)
            {
                _site.WriteProperty("Controls/Status/" + status + "/" + choice, "Description", choice);
            }
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), ConfigStatus);
            string tab = Regex.Match(form.Body, "value=\"" + status + "\" name=\"([^\"]*\\$ConfigTab\\$)").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(tab), form.Body);
            return (form, tab);
        }

        [Fact]
        public async Task EachStatusHasItsTabWithOneRowPerChoice()
        {
            (WebForm form, string _) = await OpenAsync("W8cLight", "Bright", "Dim");

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Contains(">W8cLight</a></li>", form.Body);
            Assert.Contains("Bright_ConfigRow_TdTitle\"><span style=\"font-weight:bold\">Bright</span>", form.Body);
            Assert.Contains("Dim_ConfigRow_TdTitle\"><span style=\"font-weight:bold\">Dim</span>", form.Body);
        }

        [Fact]
        public async Task SavingTheTabWritesTheStatusDescription()
        {
            (WebForm form, string tab) = await OpenAsync("W8cHeating", "Eco");

            await form.ClickAsync(tab + "ButtonSave1", new Dictionary<string, string> { [tab + "ctl01$ConfigRowDescription$ctl00$TextBoxDescription"] = "Heating mode" });

            Assert.Equal("Heating mode", Read(Status("W8cHeating"), "Description"));
            Assert.Equal("False", Read(Status("W8cHeating"), "DontShow"));
        }

        [Fact]
        public async Task SetOnAChoiceRowMakesItTheStatusChoice()
        {
            (WebForm form, string tab) = await OpenAsync("W8cAlarm", "Armed", "Off");

            await form.ClickAsync(tab + "ctl01$Armed$ConfigRow$ctl00$ButtonSet");

            Assert.Equal("Armed", Read(Status("W8cAlarm"), "ProcStatus"));
        }

        [Fact]
        public async Task EditOnAChoiceRowOpensTheChoiceEditor()
        {
            (WebForm form, string tab) = await OpenAsync("W8cMusic", "Jazz");

            await form.ClickAsync(tab + "ctl01$Jazz$ConfigRow$ctl00$ButtonEdit");

            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            string editor = form.Response.Headers.Location.ToString();
            Assert.Contains("ConfigStatusChoice.aspx?Status=", editor);
            HttpResponseMessage response = await _site.NewClient().GetAsync(editor);
            string page = await response.Content.ReadAsStringAsync();
            Assert.True(response.StatusCode == HttpStatusCode.OK, page);
            Assert.Contains("value=\"Jazz\"", page);
        }

        [Fact]
        public async Task ANewChoiceIsAddedAndAnEmptyNameAddsNone()
        {
            (WebForm form, string tab) = await OpenAsync("W8cBlinds", "Open");
            string box = tab + "ctl01$ConfigRowNewEntry$ctl00$TextBoxNewChoice";

            await form.ClickAsync(tab + "ctl01$ConfigRowNewEntry$ctl00$ButtonNewChoice", new Dictionary<string, string> { [box] = "" });
            Assert.Single(Directory.GetDirectories(Status("W8cBlinds")));

            await form.ClickAsync(tab + "ctl01$ConfigRowNewEntry$ctl00$ButtonNewChoice", new Dictionary<string, string> { [box] = "Shaded" });
            Assert.Equal("Shaded", Read(Path.Combine(Status("W8cBlinds"), "Shaded"), "Description"));
        }
    }
}
