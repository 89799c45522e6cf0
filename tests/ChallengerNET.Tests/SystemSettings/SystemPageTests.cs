using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.SystemSettings
{
    /// <summary>
    /// ~/Panels/Computer/Assistants/System/System.aspx (042): a configuration page on the Config
    /// master built from the kit's tabs, rows, bool controls and the program editor.
    /// </summary>
    [Collection("Site")]
    public class SystemPageTests
    {
        private const string Page = "Panels/Computer/Assistants/System/System.aspx";

        private readonly SiteFixture _site;

        public SystemPageTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheSystemPageShowsTheHouseSettings()
        {
            _site.WriteProperty(string.Empty, "Owner", "Sample house");

            HttpResponseMessage response = await _site.NewClient().GetAsync(Page);
            string page = await response.Content.ReadAsStringAsync();

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Matches("<input type=\"text\" value=\"Sample house\" name=\"[^\"]*SystenNameTextBox\"", page);
            Assert.Contains("BoolLogDebugInfo$BoolOnButton", page);
            Assert.Contains("BackBoneStartup$Prg", page);
        }

        [Fact]
        public async Task SavingWritesTheChangedNameToTheDataRoot()
        {
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(Page)).Content.ReadAsStringAsync();
            Dictionary<string, string> form = Form(page, "ConfigTabGeneralSettings\\$ButtonSave1\\$ImageButton");
            form[Field(page, "SystenNameTextBox")] = "Holiday flat";

            HttpResponseMessage response = await client.PostAsync(Page, new FormUrlEncodedContent(form));

            // The page saves, then shows itself again.
            Assert.Equal(HttpStatusCode.Found, response.StatusCode);
            Assert.Equal("Holiday flat", File.ReadAllText(Path.Combine(_site.DataRoot, "Owner.txt")));
        }

        [Fact]
        public async Task TypedCoordinatesAreSavedAfterAnotherUserPickedThePositionOnTheMap()
        {
            HttpClient other = _site.NewClient();
            await other.GetAsync(Page);
            await other.PostAsync(Page + "/SetLatLong", new StringContent(
                "{\"latLong\":\"{\\\"latitude\\\":47.1,\\\"longitude\\\":8.2}\"}", Encoding.UTF8, "application/json"));

            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(Page)).Content.ReadAsStringAsync();
            Dictionary<string, string> form = Form(page, "ConfigTabGeneralSettings\\$ButtonSave1\\$ImageButton");
            form[Field(page, "TextBoxPosLongitude")] = "9.5";
            form[Field(page, "TextBoxPosLatitude")] = "46.5";

            await client.PostAsync(Page, new FormUrlEncodedContent(form));

            Assert.Equal("9.5", File.ReadAllText(Path.Combine(_site.DataRoot, "Pos_Longitude.txt")));
        }

        [Fact]
        public async Task WithoutTheProgramSubscriptionATypedStartProgramIsNotSaved()
        {
            string startup = Path.Combine(_site.DataRoot, "System", "PrgStartup.txt");
            if (File.Exists(startup))
            {
                File.Delete(startup);
            }
            HttpClient client = _site.NewClient();
            string page = await (await client.GetAsync(Page)).Content.ReadAsStringAsync();
            Dictionary<string, string> form = Form(page, "ConfigPrg\\$ButtonSave1\\$ImageButton");
            form[Field(page, "BackBoneStartup\\$Prg")] = "RelaisOn \"Garden pump\"";

            await client.PostAsync(Page, new FormUrlEncodedContent(form));

            Assert.False(File.Exists(startup));
        }

        private static Dictionary<string, string> Form(string page, string imageButton)
        {
            string button = Field(page, imageButton);
            return new Dictionary<string, string>
            {
                ["__VIEWSTATE"] = Hidden(page, "__VIEWSTATE"),
                ["__EVENTVALIDATION"] = Hidden(page, "__EVENTVALIDATION"),
                [button + ".x"] = "5",
                [button + ".y"] = "5",
            };
        }

        private static string Field(string page, string idEnd)
        {
            return Regex.Match(page, "name=\"([^\"]*" + idEnd + ")\"").Groups[1].Value;
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
