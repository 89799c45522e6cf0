using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests
{
    /// <summary>
    /// The configuration-form kit (Config master with its tab control, tab, rows, bool and colour
    /// controls), served from a page that hosts it in the site under test.
    /// </summary>
    [Collection("Site")]
    public class ConfigKitTests
    {
        // A page that uses the kit as the configuration pages do; its save handler echoes the
        // values the kit hands over.
        private const string KitPage = @"<%@ Page Language=""C#"" MasterPageFile=""~/MasterPages/Config.master"" %>
<%@ Register TagPrefix=""uc"" Namespace=""ASP"" Assembly=""ChallengerNET"" %>
<script runat=""server"">
    protected void Page_Load(object sender, EventArgs e)
    {
        ((MasterPages_Config)Master).SaveClicked += (s, a) => Response.Write(""SAVED:"" + Bool1.BoolValue + "":"" + Color1.Color + "";"");
        if (!IsPostBack) { Bool1.BoolValue = true; }
    }
</script>
<asp:Content ContentPlaceHolderID=""ContentPlaceHolder"" runat=""server"">
  <uc:usercontrols_config_configtabcontrol_ascx ID=""Tab1"" runat=""server"" Tab=""TabOne"">
    <Content>
      <uc:usercontrols_config_configrowcontrol_ascx ID=""RowBool"" runat=""server"" Title=""RowBoolTitle"">
        <Content><uc:usercontrols_config_boolcontrol_ascx ID=""Bool1"" runat=""server"" OnColor=""Green"" OffColor=""Red"" /></Content>
      </uc:usercontrols_config_configrowcontrol_ascx>
      <uc:usercontrols_config_configrowcontrol_ascx ID=""RowColor"" runat=""server"" Title=""RowColorTitle"">
        <Content><uc:usercontrols_config_colorcontrol_ascx ID=""Color1"" runat=""server"" /></Content>
      </uc:usercontrols_config_configrowcontrol_ascx>
    </Content>
  </uc:usercontrols_config_configtabcontrol_ascx>
</asp:Content>";

        private readonly SiteFixture _site;

        public ConfigKitTests(SiteFixture site)
        {
            _site = site;
            Directory.CreateDirectory(Path.Combine(_site.SiteDir, "KitTest"));
            File.WriteAllText(Path.Combine(_site.SiteDir, "KitTest", "Kit.aspx"), KitPage);
        }

        [Fact]
        public async Task TheConfigMasterShowsTheTabWithItsRows()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("KitTest/Kit.aspx");
            string page = await response.Content.ReadAsStringAsync();

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            // The tab control lists the tab as a link to its div.
            Assert.Matches("<a href=\"#[^\"]*Tab1_DivTab\">TabOne</a>", page);
            Assert.Contains("RowBoolTitle", page);
            Assert.Contains("RowColorTitle", page);
            Assert.Contains("Bool1$BoolOnButton", page);
            Assert.Contains("Color1$TextBoxColor", page);
        }

        [Fact]
        public async Task SavingHandsTheValuesToThePage()
        {
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync("KitTest/Kit.aspx")).Content.ReadAsStringAsync();
            string colour = Regex.Match(page, "name=\"([^\"]*Color1\\$TextBoxColor)\"").Groups[1].Value;
            string save = Regex.Match(page, "name=\"([^\"]*Tab1\\$ButtonSave1\\$ImageButton)\"").Groups[1].Value;
            var form = new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
                [colour] = "#12AB34",
                [save + ".x"] = "5",
                [save + ".y"] = "5",
            };

            HttpResponseMessage response = await client.PostAsync("KitTest/Kit.aspx", new FormUrlEncodedContent(form));

            Assert.Contains("SAVED:True:#12AB34;", await response.Content.ReadAsStringAsync());
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
