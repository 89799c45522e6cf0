using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Messaging
{
    /// <summary>
    /// The messaging page, the message groups and the memos, as a user works them in the served
    /// site.
    /// </summary>
    [Collection("Site")]
    public class MessagesAndMemosTests
    {
        private const string Groups = "Panels/Computer/Assistants/Messageing/Messageing.aspx";
        private const string Memos = "Panels/Computer/Assistants/Memo/Memo.aspx";
        private const string NewGroup = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$ConfigTabNew$ctl01$";
        private const string NewMemo = "ctl00$ConfigTabs$ctl00$ContentPlaceHolder$MainTab$ctl01$";

        private readonly SiteFixture _site;

        public MessagesAndMemosTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task AMessageInALocalInboxShowsOnTheMessagingPage()
        {
            _site.WriteProperty(Path.Combine("Controls", "Messageing", "Chanels", "Local", "In", "InBox", "Alert"), "cellar", "Water in the cellar");

            HttpResponseMessage response = await _site.NewClient().GetAsync("Panels/Computer/Messageing/Messaging.aspx");

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("Water in the cellar", await response.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task AGroupIsCreatedAndGetsAMailRecipient()
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(Groups);
            HttpResponseMessage created = await Post(client, Groups, page, NewGroup + "ConfigRowName$ctl00$TextBoxName", "Neighbours", NewGroup + "ConfigRowCreateMessageGroup$ctl00$ButtonCreateMessageGroup");

            Assert.Equal(HttpStatusCode.Redirect, created.StatusCode);
            string group = Path.Combine(_site.DataRoot, "Controls", "Messageing", "Groups", "Neighbours");
            Assert.Equal("Neighbours", File.ReadAllText(Path.Combine(group, "Description.txt")).Trim('\uFEFF'));

            string tab = created.Headers.Location.OriginalString;
            HttpResponseMessage added = await AddRecipient(client, tab, "Neighbours", "bob@example.org");

            Assert.Equal(HttpStatusCode.Redirect, added.StatusCode);
            Assert.Contains("MAIL;bob@example.org", File.ReadAllText(Path.Combine(group, "Members.txt")));
            Assert.Contains("value=\"bob@example.org\"", await client.GetStringAsync(tab));
        }

        [Fact]
        public async Task ARecipientThatIsNoAddressIsRefused()
        {
            string group = Path.Combine(_site.DataRoot, "Controls", "Messageing", "Groups", "Club");
            _site.WriteProperty(Path.Combine("Controls", "Messageing", "Groups", "Club"), "Description", "Club");

            HttpResponseMessage response = await AddRecipient(_site.NewClient(), Groups, "Club", "no address");

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("altavioAlert(", await response.Content.ReadAsStringAsync());
            Assert.False(File.Exists(Path.Combine(group, "Members.txt")));
        }

        [Fact]
        public async Task AnEditedRecipientIsTheOneDeletedAfterwards()
        {
            string node = Path.Combine("Controls", "Messageing", "Groups", "Choir");
            _site.WriteProperty(node, "Description", "Choir");
            _site.WriteProperty(node, "Members", "MAIL;anna@example.org\r\nMAIL;carl@example.org");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(Groups);
            string entry = Regex.Match(page, "value=\"anna@example.org\"[^>]*name=\"([^\"]*\\$)TextBoxMember\"").Groups[1].Value;
            Assert.False(string.IsNullOrEmpty(entry), page);

            page = await (await Post(client, Groups, page, null, null, entry + "ButtonEditMember")).Content.ReadAsStringAsync();
            page = await (await Post(client, Groups, page, entry + "EditPopUp$InputTextbox", "berta@example.org", entry + "EditPopUp$SaveClicked")).Content.ReadAsStringAsync();
            Assert.Contains("MAIL;berta@example.org", File.ReadAllText(Path.Combine(_site.DataRoot, node, "Members.txt")));
            HttpResponseMessage deleted = await Post(client, Groups, page, null, null, entry + "ButtonDeleteMember");

            Assert.Equal(HttpStatusCode.Redirect, deleted.StatusCode);
            string members = File.ReadAllText(Path.Combine(_site.DataRoot, node, "Members.txt"));
            Assert.DoesNotContain("berta@example.org", members);
            Assert.Contains("MAIL;carl@example.org", members);
        }

        [Fact]
        public async Task AMemoIsSavedAndShownAndItsNameIsNotTakenTwice()
        {
            HttpClient client = _site.NewClient();
            HttpResponseMessage saved = await CreateMemo(client, "Milk", "2 litres");

            Assert.Equal(HttpStatusCode.Redirect, saved.StatusCode);
            Assert.Equal("2 litres", File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "Memory", "Milk.txt")).Trim('\uFEFF'));
            string page = await client.GetStringAsync(Memos);
            Assert.Contains("data-memo-name=\"Milk\"", page);
            Assert.Contains("value=\"2 litres\"", page);

            HttpResponseMessage again = await CreateMemo(client, "Milk", "3 litres");

            Assert.Equal(HttpStatusCode.OK, again.StatusCode);
            Assert.Contains("altavioAlert(", await again.Content.ReadAsStringAsync());
            Assert.Equal("2 litres", File.ReadAllText(Path.Combine(_site.DataRoot, "Controls", "Memory", "Milk.txt")).Trim('\uFEFF'));
        }

        /// <summary>
        /// On the group's tab (the tabs stand in the order of the groups' names): the Mail button,
        /// then the address and Add.
        /// </summary>
        private async Task<HttpResponseMessage> AddRecipient(HttpClient client, string url, string groupName, string address)
        {
            var names = new List<string>();
            foreach (string folder in Directory.GetDirectories(Path.Combine(_site.DataRoot, "Controls", "Messageing", "Groups")))
            {
                names.Add(File.ReadAllText(Path.Combine(folder, "Description.txt")).Trim('\uFEFF'));
            }
            names.Sort();
            string page = await client.GetStringAsync(url);
            MatchCollection tabs = Regex.Matches(page, "name=\"([^\"]*\\$ConfigTabMessageGroup\\$ctl01\\$)newEntryRow\\$ctl00\\$mail\\$ImageButton\"");
            string tab = tabs[names.IndexOf(groupName)].Groups[1].Value;
            page = await (await Post(client, url, page, null, null, tab + "newEntryRow$ctl00$mail")).Content.ReadAsStringAsync();
            return await Post(client, url, page, tab + "newEntryRow$ctl00$TextBoxNewMessageGroupEntry", address, tab + "newEntryRow$ctl00$ButtonNewMessageGroupEntry");
        }

        /// <summary>
        /// The New button, then name, value and Save in the pop-up.
        /// </summary>
        private async Task<HttpResponseMessage> CreateMemo(HttpClient client, string name, string value)
        {
            string page = await client.GetStringAsync(Memos);
            page = await (await Post(client, Memos, page, null, null, NewMemo + "newEntryRow$ctl00$ButtonNewMemo")).Content.ReadAsStringAsync();
            var form = Form(page, NewMemo + "PopUpNewMemo$SaveClicked");
            form[NewMemo + "PopUpNewMemo$InputTextbox"] = name;
            form[NewMemo + "PopUpNewMemo$InputTextboxTwo"] = value;
            return await client.PostAsync(Memos, new FormUrlEncodedContent(form));
        }

        /// <summary>
        /// Posts the page back with one field set and one button (a Button user control) clicked.
        /// </summary>
        private static Task<HttpResponseMessage> Post(HttpClient client, string url, string page, string field, string value, string button)
        {
            var form = Form(page, button);
            if (field != null)
            {
                form[field] = value;
            }
            return client.PostAsync(url, new FormUrlEncodedContent(form));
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
