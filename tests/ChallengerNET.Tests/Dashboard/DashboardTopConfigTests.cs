using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using ChallengerNET.Tests.Panels;
using Xunit;

namespace ChallengerNET.Tests.Dashboard
{
    /// <summary>
    /// The dashboard's top configuration ~/Panels/Computer/Dashboard/DashboardTopConfig.aspx in the served site:
    /// the house's name is saved; a new symbol gets its own tab (the icon row
    /// DashboardConfigTopIcon), whose settings are saved with the page.
    /// </summary>
    [Collection("Site")]
    public class DashboardTopConfigTests
    {
        private const string Page = "Panels/Computer/Dashboard/DashboardTopConfig.aspx";

        private readonly SiteFixture _site;

        public DashboardTopConfigTests(SiteFixture site)
        {
            _site = site;
        }

        private string Read(string folder, string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, folder, name + ".txt")).Trim('\uFEFF', '\r', '\n');
        }

        [Fact]
        public async Task TheHouseNameIsSaved()
        {
            WebForm form = await WebForm.OpenAsync(_site.NewClient(), Page);
            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);

            await form.PostAsync(new Dictionary<string, string> { [form.Field("TextBoxName")] = "Our House" }, form.Field("ConfigTabMainSettings$ButtonSave1$ImageButton"));

            Assert.Equal(HttpStatusCode.OK, form.Response.StatusCode);
            Assert.Equal("Our House", Read("", "Owner"));
        }

        [Fact]
        public async Task ANewSymbolGetsItsTabWhoseSettingsAreSaved()
        {
            HttpClient client = _site.NewClient();
            WebForm form = await WebForm.OpenAsync(client, Page);

            await form.PostAsync(new Dictionary<string, string> { [form.Field("TextBox1")] = "Bell" }, form.Field("ButtonCreatSymbol$ImageButton"));

            Assert.Equal(HttpStatusCode.Redirect, form.Response.StatusCode);
            string symbol = Path.Combine("Controls", "Dashboard", "Symbol_Bell");
            Assert.True(Directory.Exists(Path.Combine(_site.DataRoot, symbol)));
            // The page opened for the new symbol switches to its tab.
            HttpResponseMessage opened = await client.GetAsync(form.Response.Headers.Location);
            Assert.Equal(HttpStatusCode.Redirect, opened.StatusCode);
            Assert.Contains("selectedTab=", opened.Headers.Location.ToString());

            WebForm tab = await WebForm.OpenAsync(client, opened.Headers.Location.ToString());
            Assert.Equal(HttpStatusCode.OK, tab.Response.StatusCode);
            await tab.PostAsync(new Dictionary<string, string> { [tab.Field("PriorityDropdown")] = "3" }, tab.Field("ConfigTabMainSettings$ButtonSave1$ImageButton"));

            Assert.Equal(HttpStatusCode.OK, tab.Response.StatusCode);
            Assert.Equal("3", Read(symbol, "Index"));
        }
    }
}
