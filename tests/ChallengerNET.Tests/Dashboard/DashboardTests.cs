using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Dashboard
{
    /// <summary>
    /// The dashboard (~/Panels/Computer/Dashboard/Dashboard.aspx) shows the widgets its node
    /// (Controls/Dashboard) holds; its script adds and removes widgets through the page's web methods.
    /// </summary>
    [Collection("Site")]
    public class DashboardTests
    {
        private const string Dashboard = "Panels/Computer/Dashboard/Dashboard.aspx";
        private const string Memos = "Panels/Computer/Assistants/Memo/Memo.aspx";
        private const string NewMemo = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$MainTab$ctl01$";

        private readonly SiteFixture _site;

        public DashboardTests(SiteFixture site)
        {
            _site = site;
        }

        private string Widgets
        {
            get { return Path.Combine(_site.DataRoot, "Controls", "Dashboard"); }
        }

        private async Task<string> CallAsync(HttpClient client, string method, string data)
        {
            string json = "{\"data\":\"" + data.Replace("\"", "\\\"") + "\"}";
            HttpResponseMessage response = await client.PostAsync(Dashboard + "/" + method, new StringContent(json, Encoding.UTF8, "application/json"));
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            return await response.Content.ReadAsStringAsync();
        }

        [Fact]
        public async Task TheDashboardShowsTheScenesItFillsItselfWith()
        {
            // It fills itself until a user adds or deletes a widget, as the other tests here do.
            _site.DeleteProperty("Controls/Dashboard", "UserInteracted");
            HttpResponseMessage response = await _site.NewClient().GetAsync(Dashboard);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            string page = await response.Content.ReadAsStringAsync();
            foreach (string folder in Directory.GetDirectories(Widgets, "Scene_*"))
            {
                Assert.Contains("type=\"Scene\" entryName=\"" + Path.GetFileName(folder).Substring(6) + "\"", page);
            }
            Assert.NotEmpty(Directory.GetDirectories(Widgets, "Scene_*"));
        }

        [Fact]
        public async Task AMemoSavedOnTheMemoPageShowsInTheMemoWidgetAddedForIt()
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(Memos);
            page = await (await client.PostAsync(Memos, new FormUrlEncodedContent(Form(page, NewMemo + "newEntryRow$ctl00$ButtonNewMemo")))).Content.ReadAsStringAsync();
            var form = Form(page, NewMemo + "PopUpNewMemo$SaveClicked");
            form[NewMemo + "PopUpNewMemo$InputTextbox"] = "Eggs";
            form[NewMemo + "PopUpNewMemo$InputTextboxTwo"] = "a dozen";
            await client.PostAsync(Memos, new FormUrlEncodedContent(form));

            Assert.Equal("{\"d\":\"Success\"}", await CallAsync(client, "CreateType", "{\"type\":\"memo\",\"Name\":\"Eggs\",\"Prio\":\"1\",\"Description\":\"\",\"DisplaySetting\":\"0\"}"));

            Assert.True(Directory.Exists(Path.Combine(Widgets, "Memo_Eggs")));
            Assert.Matches("type=\"Memo\" entryName=\"Eggs\">\\s*<span[^>]*>a dozen</span>", await client.GetStringAsync(Dashboard));
        }

        [Fact]
        public async Task AWidgetIsRemoved()
        {
            Directory.CreateDirectory(Path.Combine(Widgets, "Relais_Porch"));

            // The widget's delete button names its type lower-cased (DashboardWidget).
            Assert.Equal("{\"d\":\"Success\"}", await CallAsync(_site.NewClient(), "DeleteWidget", "{\"type\":\"relais\",\"entryName\":\"Porch\"}"));
            Assert.False(Directory.Exists(Path.Combine(Widgets, "Relais_Porch")));
        }

        [Fact]
        public async Task AWidgetWithAPriorityThatIsNoNumberIsNotAdded()
        {
            Assert.Equal("{\"d\":\"[Err]\"}", await CallAsync(_site.NewClient(), "CreateType", "{\"type\":\"scene\",\"Name\":\"Evening\",\"Prio\":\"first\",\"Description\":\"\",\"DisplaySetting\":\"0\"}"));
            Assert.False(Directory.Exists(Path.Combine(Widgets, "Scene_Evening")));
        }

        private static Dictionary<string, string> Form(string page, string button)
        {
            var form = new Dictionary<string, string>();
            foreach (Match hidden in Regex.Matches(page, "<input type=\"hidden\"[^>]*>"))
            {
                string name = Regex.Match(hidden.Value, "name=\"([^\"]*)\"").Groups[1].Value;
                form[name] = WebUtility.HtmlDecode(Regex.Match(hidden.Value, "value=\"([^\"]*)\"").Groups[1].Value);
            }
            form[button + "$ImageButton.x"] = "2";
            form[button + "$ImageButton.y"] = "2";
            return form;
        }
    }
}
