using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Panels
{
    /// <summary>
    /// Operating a visualisation panel as a user: ~/Panels/Computer/Panel/ShowPanel.aspx shows the
    /// panel's elements; a click on one posts its panel, name and type to AjaxUpdate.aspx, which runs
    /// the element's program.
    /// </summary>
    [Collection("Site")]
    public class ShowPanelTests
    {
        private readonly SiteFixture _site;

        public ShowPanelTests(SiteFixture site)
        {
            _site = site;
        }

        private void WriteButton(string panel, string name, string program)
        {
            string node = "Panels/PC_Web/" + panel + "/Objects/" + name;
            _site.WriteProperty(node, "Type", "Button");
            _site.WriteProperty(node, "Text", "\"" + name + "\"");
            _site.WriteProperty(node, "PosX", "10px");
            _site.WriteProperty(node, "PosY", "20px");
            _site.WriteProperty(node, "Active", "True");
            _site.WriteProperty(node, "PrgClick", program);
        }

        [Fact]
        public async Task ClickingAButtonOnTheShownPanelSwitchesTheRelay()
        {
            _site.WriteProperty("Actors/Relais/Hall lamp", "ActValue", "0");
            WriteButton("Hall", "Hall lamp button", "RelaisOn \"Hall lamp\"");
            HttpClient client = _site.NewClient();

            HttpResponseMessage page = await client.GetAsync("Panels/Computer/Panel/ShowPanel.aspx?Panel=Hall");
            Assert.Equal(HttpStatusCode.OK, page.StatusCode);
            string html = await page.Content.ReadAsStringAsync();
            Match element = Regex.Match(html, "data-panel=\"([^\"]+)\"[^>]*data-type=\"([^\"]+)\" data-entryname=\"([^\"]+)\"");
            Assert.True(element.Success, html);
            Assert.Equal("Hall lamp button", element.Groups[3].Value);

            string info = element.Groups[1].Value + "|" + WebUtility.UrlEncode(element.Groups[3].Value).Replace("+", "%20") + "|" + element.Groups[2].Value + "|mouseup";
            var body = new StringContent("{\"info\":\"" + info + "\"}", Encoding.UTF8, "application/json");
            HttpResponseMessage click = await client.PostAsync("Panels/Computer/Panel/AjaxUpdate.aspx/ClickPanelElement", body);

            Assert.Equal(HttpStatusCode.OK, click.StatusCode);
            Assert.Equal("1", File.ReadAllText(Path.Combine(_site.DataRoot, "Actors/Relais/Hall lamp/ProcValue.txt")).Trim());
        }

        [Fact]
        public async Task TheSixthParameterReachesTheElementsText()
        {
            WriteButton("Hall", "Parameter button", "");
            _site.WriteProperty("Panels/PC_Web/Hall/Objects/Parameter button", "Text", "P6");

            string html = await _site.NewClient().GetStringAsync("Panels/Computer/Panel/ShowPanel.aspx?Panel=Hall&P5=fifth&P6=sixth");

            Assert.Contains("Text=sixth&amp;", html);
            Assert.DoesNotContain("Text=fifth&amp;", html);
        }

        [Fact]
        public async Task APanelThatDoesNotExistLeadsToOneThatDoes()
        {
            WriteButton("Hall", "Hall lamp button", "RelaisOn \"Hall lamp\"");

            HttpResponseMessage page = await _site.NewClient().GetAsync("Panels/Computer/Panel/ShowPanel.aspx?Panel=Nowhere");

            Assert.Equal(HttpStatusCode.Redirect, page.StatusCode);
            Assert.Contains("ShowPanel.aspx?Panel=", page.Headers.Location.ToString());
            Assert.DoesNotContain("Nowhere", page.Headers.Location.ToString());
        }
    }
}
