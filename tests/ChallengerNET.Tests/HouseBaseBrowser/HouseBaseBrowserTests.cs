using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.HouseBaseBrowser
{
    /// <summary>
    /// The HouseBase browser (Visual Basic pages 150, 207, 211, 208 in ChallengerNET.VB), requested
    /// over HTTP from the served site.
    /// </summary>
    [Collection("Site")]
    public class HouseBaseBrowserTests
    {
        private const string Browser = "Panels/Computer/Assistants/HouseBaseBrowser/";

        private readonly SiteFixture _site;

        public HouseBaseBrowserTests(SiteFixture site)
        {
            _site = site;
        }

        private string Node(string node)
        {
            return Path.Combine(_site.DataRoot, node);
        }

        /// <summary>
        /// A template beside the data root (Templates/&lt;place&gt;.&lt;name&gt;) with one property.
        /// </summary>
        private string Template(string name, string type)
        {
            string folder = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "Templates", name);
            Directory.CreateDirectory(folder);
            File.WriteAllText(Path.Combine(folder, "Type.txt"), type);
            return folder;
        }

        private async Task<HttpResponseMessage> InsertAsync(string insertPath, string nodeName, string description)
        {
            return await _site.NewClient().PostAsync(Browser + "BHBrowser_NewNode_Insert.aspx", new FormUrlEncodedContent(new Dictionary<string, string>
            {
                ["InsertPath"] = insertPath,
                ["TemplatePath"] = "",
                ["NodeName"] = nodeName,
                ["#Description"] = description,
                ["Submit"] = ">",
            }));
        }

        [Fact]
        public async Task TheBrowserStaysClosedInTheFreeVersion()
        {
            _site.WriteProperty("Closed/Keep", "Level", "1");
            HttpClient client = _site.NewClient();

            HttpResponseMessage response = await client.PostAsync(Browser + "HBBrowser_MainFrame.aspx", new FormUrlEncodedContent(new Dictionary<string, string>
            {
                ["HBPath"] = Node("Closed/Keep"),
                ["DoDelete"] = "1",
            }));

            // The browser is a configuration page the free version lacks (CPPS answers unlicensed):
            // no tree is drawn and the delete is not done.
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.DoesNotContain("HBBrowser_MainFrame.aspx?ActPath=", await response.Content.ReadAsStringAsync());
            Assert.True(Directory.Exists(Node("Closed/Keep")));
        }

        [Fact]
        public async Task NewNodeOffersTheTemplatesOfThePlace()
        {
            string lamp = Template("Shelf.Lamp", "Lamp");
            Template("Other.Dimmer", "Dimmer");
            Directory.CreateDirectory(Node("Shelf"));

            string page = await _site.NewClient().GetStringAsync(Browser + "BHBrowser_NewNode.aspx?Path=" + WebUtility.UrlEncode(Node("Shelf")));

            Assert.Contains("&Insert=" + lamp + "\"><font color=\"#444444\">Lamp</font>", page);
            Assert.DoesNotContain("Dimmer", page);
        }

        [Fact]
        public async Task TheNewNodeLinksCarryAFolderPathWithAnAmpersandWhole()
        {
            Directory.CreateDirectory(Node("Tools & Parts"));
            HttpClient client = _site.NewClient();

            string page = await client.GetStringAsync(Browser + "BHBrowser_NewNode.aspx?Path=" + WebUtility.UrlEncode(Node("Tools & Parts")));
            string link = WebUtility.HtmlDecode(Regex.Match(page, "<a href=\"(BHBrowser_NewNode_Insert\\.aspx\\?Path=[^\"]*)\"").Groups[1].Value);
            string form = await client.GetStringAsync(Browser + link);

            Assert.Contains("name=\"InsertPath\"  type=\"hidden\" value=\"" + Node("Tools & Parts") + "\"", form);
        }

        [Fact]
        public async Task ANodeMadeFromATemplateLandsInTheDataRoot()
        {
            string lamp = Template("Workshop.Lamp", "Lamp");
            _site.WriteProperty("Maps/Upper floor", "Description", "Upstairs");
            HttpClient client = _site.NewClient();
            string form = await client.GetStringAsync(Browser + "BHBrowser_NewNode_Insert.aspx?Path=" + WebUtility.UrlEncode(Node("Workshop")) + "&Insert=" + WebUtility.UrlEncode(lamp));
            Assert.Contains("<Option value=\"Upper floor\" index=0>Upper floor: Upstairs</Option>", form);

            HttpResponseMessage response = await client.PostAsync(Browser + "BHBrowser_NewNode_Insert.aspx", new FormUrlEncodedContent(new Dictionary<string, string>
            {
                ["InsertPath"] = Node("Workshop"),
                ["TemplatePath"] = lamp,
                ["NodeName"] = "Kitchen lamp",
                ["#Description"] = "Over the table",
                ["#PosP"] = "Upper floor",
                ["Submit"] = ">",
            }));

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Contains("HBBrowser_MainFrame.aspx?ActPath=", response.Headers.Location.ToString());
            string node = Node("Workshop/Kitchen lamp");
            Assert.Equal("Lamp", File.ReadAllText(Path.Combine(node, "Type.txt")).Trim('\uFEFF'));
            Assert.Equal("Over the table", File.ReadAllText(Path.Combine(node, "Description.txt")).Trim('\uFEFF'));
            Assert.Equal("Upper floor", File.ReadAllText(Path.Combine(node, "PosP.txt")).Trim('\uFEFF'));
        }

        [Fact]
        public async Task AnExistingNodeIsNotMadeAgain()
        {
            _site.WriteProperty("Twice/Lamp", "Description", "First");

            await InsertAsync(Node("Twice"), "Lamp", "Second");

            Assert.Equal("First", File.ReadAllText(Node("Twice/Lamp/Description.txt")));
        }

        [Fact]
        public async Task NoNodeIsMadeOutsideTheDataRoot()
        {
            await InsertAsync(Node("Inside"), "../../../Escaped", "Out");

            Assert.False(Directory.Exists(Path.Combine(Path.GetDirectoryName(Path.GetDirectoryName(_site.DataRoot)), "Escaped")));
        }

        [Fact]
        public async Task ANodeInAFolderWithAnAmpersandIsMadeThereAndOpened()
        {
            await InsertAsync(_site.DataRoot, "Nuts & Bolts", "Box");

            HttpResponseMessage response = await InsertAsync(Node("Nuts & Bolts"), "Drawer", "Left");

            Assert.True(Directory.Exists(Node("Nuts & Bolts/Drawer")));
            string location = response.Headers.Location.OriginalString;
            string actPath = location.Substring(location.IndexOf("?ActPath=") + "?ActPath=".Length).Split('&')[0];
            Assert.Equal(Node("Nuts & Bolts") + "\\Drawer", WebUtility.UrlDecode(actPath));
        }

        private async Task<HttpResponseMessage> UploadAsync(string folder, string fileName, string text)
        {
            HttpClient client = _site.NewClient();
            string url = Browser + "HBUploadFile.aspx?Path=" + WebUtility.UrlEncode(folder);
            string page = await client.GetStringAsync(url);
            var form = new MultipartFormDataContent
            {
                { new StringContent(Hidden(page, "__VIEWSTATE")), "__VIEWSTATE" },
                { new StringContent(Hidden(page, "__EVENTVALIDATION")), "__EVENTVALIDATION" },
                { new StringContent(folder), "Path" },
                { new StringContent("Go"), "Button1" },
                { new ByteArrayContent(System.Text.Encoding.UTF8.GetBytes(text)), "FileUpload1", fileName },
            };
            return await client.PostAsync(url, form);
        }

        [Fact]
        public async Task AnUploadedFileLandsInTheNode()
        {
            Directory.CreateDirectory(Node("Uploads"));

            HttpResponseMessage response = await UploadAsync(Node("Uploads"), "Notes.txt", "hello");

            Assert.Contains("window.opener.location.href=", await response.Content.ReadAsStringAsync());
            Assert.Equal("hello", File.ReadAllText(Node("Uploads/Notes.txt")));
        }

        [Fact]
        public async Task NoFileIsUploadedOutsideTheDataRoot()
        {
            string outside = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "NotData");
            Directory.CreateDirectory(outside);

            await UploadAsync(outside, "Notes.txt", "hello");

            Assert.False(File.Exists(Path.Combine(outside, "Notes.txt")));
        }

        [Fact]
        public async Task AnUploadThatCannotBeSavedIsReported()
        {
            HttpResponseMessage response = await UploadAsync(Node("Never made"), "Notes.txt", "hello");

            string page = await response.Content.ReadAsStringAsync();
            Assert.Contains("<script>alert(", page);
            Assert.DoesNotContain("window.opener.location.href=", page);
        }

        private async Task<Size> ImageSizeAsync(string url)
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(url);
            Assert.Equal("image/jpeg", response.Content.Headers.ContentType.MediaType);
            using (var image = Image.FromStream(new MemoryStream(await response.Content.ReadAsByteArrayAsync())))
            {
                return image.Size;
            }
        }

        [Fact]
        public async Task APictureIsScaledToTheWidthAskedFor()
        {
            Directory.CreateDirectory(Node("Photos"));
            using (var bitmap = new Bitmap(100, 50))
            {
                bitmap.Save(Node("Photos/Photo.bmp"), ImageFormat.Bmp);
            }

            Size size = await ImageSizeAsync(Browser + "GetPicture.aspx?File=" + WebUtility.UrlEncode(Node("Photos/Photo.bmp")) + "&Width=50&MaxHeight=20");

            // Width 50 keeps the shape (50x25); MaxHeight then caps it at 20 high.
            Assert.Equal(new Size(40, 20), size);
        }

        [Fact]
        public async Task NoPictureIsSentFromOutsideTheDataRoot()
        {
            string outside = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "Photo.bmp");
            using (var bitmap = new Bitmap(100, 50))
            {
                bitmap.Save(outside, ImageFormat.Bmp);
            }

            HttpResponseMessage response = await _site.NewClient().GetAsync(Browser + "GetPicture.aspx?File=" + WebUtility.UrlEncode(outside) + "&Width=50");

            Assert.Empty(await response.Content.ReadAsByteArrayAsync());
        }

        /// <summary>
        /// A 16x16 icon file (one 32-bit image) at the node, as $BrowserIcon.ICO.
        /// </summary>
        private void WriteIcon(string node)
        {
            Directory.CreateDirectory(Node(node));
            using (var writer = new BinaryWriter(File.Create(Path.Combine(Node(node), "$BrowserIcon.ICO"))))
            {
                writer.Write((short)0); writer.Write((short)1); writer.Write((short)1);
                writer.Write((byte)16); writer.Write((byte)16); writer.Write((short)0); writer.Write((short)1); writer.Write((short)32);
                writer.Write(40 + 16 * 16 * 4 + 16 * 4); writer.Write(22);
                writer.Write(40); writer.Write(16); writer.Write(32); writer.Write((short)1); writer.Write((short)32);
                writer.Write(0); writer.Write(16 * 16 * 4 + 16 * 4); writer.Write(0); writer.Write(0); writer.Write(0); writer.Write(0);
                for (int i = 0; i < 16 * 16; i++) writer.Write(unchecked((int)0xFF00FF00));
                writer.Write(new byte[16 * 4]);
            }
        }

        [Fact]
        public async Task ANodeWithoutIconShowsItsParentsIcon()
        {
            WriteIcon("IconNode");
            Directory.CreateDirectory(Node("IconNode/Child"));

            Size size = await ImageSizeAsync(Browser + "GetBrowserIcon.aspx?HBPath=" + WebUtility.UrlEncode(Node("IconNode/Child")));

            Assert.Equal(new Size(16, 16), size);
        }

        [Fact]
        public async Task WithNoIconUpToTheRootNothingIsSent()
        {
            Directory.CreateDirectory(Node("NoIcon"));

            HttpResponseMessage response = await _site.NewClient().GetAsync(Browser + "GetBrowserIcon.aspx?HBPath=" + WebUtility.UrlEncode(Node("NoIcon")));

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Empty(await response.Content.ReadAsByteArrayAsync());
        }

        [Fact]
        public async Task NoIconIsSentFromAFolderOutsideTheDataRoot()
        {
            string outside = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "IconsOutside");
            WriteIcon(outside);

            HttpResponseMessage response = await _site.NewClient().GetAsync(Browser + "GetBrowserIcon.aspx?HBPath=" + WebUtility.UrlEncode(outside));

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Empty(await response.Content.ReadAsByteArrayAsync());
        }

        [Fact]
        public async Task BrowserVersionShowsTheBrowsersNameEncoded()
        {
            var request = new HttpRequestMessage(HttpMethod.Get, "Panels/Computer/Main/BrowserVersion.aspx");
            request.Headers.TryAddWithoutValidation("User-Agent", "Agent \"x\" & co");

            string page = await (await _site.NewClient().SendAsync(request)).Content.ReadAsStringAsync();

            Assert.Contains("Agent &quot;x&quot; &amp; co", page);
            Assert.Contains("<li>Cookies = ", page);
        }

        private static string Hidden(string page, string name)
        {
            return WebUtility.HtmlDecode(Regex.Match(page, "id=\"" + name + "\" value=\"([^\"]*)\"").Groups[1].Value);
        }
    }
}
