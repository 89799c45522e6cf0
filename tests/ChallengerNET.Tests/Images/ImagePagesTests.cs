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

namespace ChallengerNET.Tests.Images
{
    /// <summary>
    /// The image pages and handlers the built pages name answer with their own content, fetched at the address a
    /// served page writes: the button images, the map's picture and the translucent tiles (the map settings), a
    /// recording's thumbnail and the recording itself (the recordings page and its pop-up).
    /// </summary>
    [Collection("Site")]
    public class ImagePagesTests
    {
        private const string EditMap = "Panels/Computer/Map/EditMap.aspx?map=Yard";
        private const string Records = "Panels/Computer/Assistants/LogAndRecord/Records.aspx";

        private readonly SiteFixture _site;

        public ImagePagesTests(SiteFixture site)
        {
            _site = site;
            _site.WriteProperty("Maps/Yard", "Description", "Yard map");
        }

        [Fact]
        public async Task TheButtonImageIsDrawn()
        {
            string page = await _site.NewClient().GetStringAsync(EditMap);

            using (Bitmap image = await Image(Address(page, "/Visi2/UserControls/ControlImageGenerator.aspx"), "image/png"))
            {
                Assert.Equal(105, image.Width);
            }
        }

        [Fact]
        public async Task TheMapsPictureIsShown()
        {
            string map = Path.Combine(_site.DataRoot, "Maps", "Yard");
            using (var bitmap = new Bitmap(64, 48))
            {
                bitmap.Save(Path.Combine(map, "map.png"), ImageFormat.Png);
            }
            string page = await _site.NewClient().GetStringAsync(EditMap);

            using (Bitmap image = await Image(Address(page, "/Visi2/_Library/Picture.aspx"), "image/png"))
            {
                Assert.Equal(new Size(64, 48), image.Size);
            }
        }

        [Fact]
        public async Task TheTranslucentTileHasItsColour()
        {
            string page = await _site.NewClient().GetStringAsync(EditMap);

            using (Bitmap image = await Image(Address(page, "/Visi2/_Library/MkElement.aspx"), "image/png"))
            {
                Assert.Equal(Color.FromArgb(51, 0, 255, 0).ToArgb(), image.GetPixel(5, 5).ToArgb());
            }
        }

        [Fact]
        public async Task ARecordingShowsItsThumbnailAndPlays()
        {
            string name = "Porch." + DateTime.Today.ToString("yyyy-MM-dd") + ".10-00-00-000.30";
            string data = Path.Combine(_site.DataRoot, "Log", "LogAndRecord", "YardCam");
            _site.WriteProperty("Controls/LogAndRecord/YardCam", "Description", "Yard camera");
            _site.WriteProperty("Controls/LogAndRecord/YardCam", "DataPath", "YardCam");
            Directory.CreateDirectory(data);
            using (var bitmap = new Bitmap(320, 240))
            {
                bitmap.Save(Path.Combine(data, name + ".jpg"), ImageFormat.Jpeg);
            }
            File.WriteAllText(Path.Combine(data, name + ".mp4"), "Yard video");

            Scenes.WebForm form = await Scenes.WebForm.OpenAsync(_site.NewClient(), Records + "?LogInstance=YardCam");
            using (Bitmap image = await Image(Address(form.Html, "/Visi2/_Library/CreateThumbnail.aspx"), "image/jpeg"))
            {
                Assert.Equal(new Size(160, 120), image.Size);
            }

            // A click on the recording posts its name and the hidden video button.
            await form.PostAsync(new Dictionary<string, string> { [form.Field("ClickedFile")] = name, [form.Field("buttonVideo")] = string.Empty });
            HttpResponseMessage video = await _site.NewClient().GetAsync(Address(form.Html, "/Visi2/_Library/LogAndRecord.ashx"));

            Assert.Equal(HttpStatusCode.OK, video.StatusCode);
            Assert.Equal("video/mp4", video.Content.Headers.ContentType.MediaType);
            Assert.Equal("Yard video", await video.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task AMapFolderOutsideTheMapsIsLeftAlone()
        {
            string folder = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "OutsideMap");
            Directory.CreateDirectory(folder);
            using (var bitmap = new Bitmap(64, 48))
            {
                bitmap.Save(Path.Combine(folder, "map.png"), ImageFormat.Png);
            }

            using (Bitmap image = await Image("/Visi2/UserControls/ControlImageGenerator.aspx?Type=map&Map=" + WebUtility.UrlEncode(folder), "image/png"))
            {
                Assert.Equal(new Size(1, 1), image.Size);
            }
            Assert.False(File.Exists(Path.Combine(folder, "map-transparent.png")));
        }

        [Fact]
        public async Task ASymbolOutsideTheIconsIsNotDrawn()
        {
            string symbol = RedPicture("OutsideSymbol.png");

            using (Bitmap image = await Image("/Visi2/UserControls/ControlImageGenerator.aspx?Type=button&W=60&H=60&Opaque=100&Color=000000&Symbol="
                + WebUtility.UrlEncode(symbol) + "&SymbolOpaque=100", "image/png"))
            {
                Assert.NotEqual(Color.Red.ToArgb(), image.GetPixel(30, 30).ToArgb());
            }
        }

        [Fact]
        public async Task AFunctionImageOutsideTheDataRootIsNotRead()
        {
            string picture = RedPicture("OutsideFunction.png");

            HttpResponseMessage response = await _site.NewClient().GetAsync("/Visi2/UserControls/ControlImageGenerator.aspx?Type=functionimage&location1="
                + WebUtility.UrlEncode(picture) + "&location2=" + WebUtility.UrlEncode(picture));

            Assert.NotEqual(HttpStatusCode.OK, response.StatusCode);
        }

        /// <summary>
        /// A red picture of 20 by 20 pixels beside the data root.
        /// </summary>
        private string RedPicture(string name)
        {
            string path = Path.Combine(Path.GetDirectoryName(_site.DataRoot), name);
            using (var bitmap = new Bitmap(20, 20))
            {
                using (Graphics graphics = Graphics.FromImage(bitmap))
                {
                    graphics.Clear(Color.Red);
                }
                bitmap.Save(path, ImageFormat.Png);
            }
            return path;
        }

        /// <summary>
        /// The first source (src="…" or url(…)) in the page that starts with <paramref name="path"/>, as the browser reads it.
        /// </summary>
        private static string Address(string page, string path)
        {
            Match address = Regex.Match(page, "(?:src=\"|url\\('?)(" + Regex.Escape(path) + "[^\"')]*)");
            Assert.True(address.Success, page);
            return WebUtility.HtmlDecode(address.Groups[1].Value);
        }

        private async Task<Bitmap> Image(string address, string type)
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(address);

            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Equal(type, response.Content.Headers.ContentType.MediaType);
            return new Bitmap(new MemoryStream(await response.Content.ReadAsByteArrayAsync()));
        }
    }
}
