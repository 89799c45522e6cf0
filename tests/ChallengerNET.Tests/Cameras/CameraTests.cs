using System.Drawing;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using IpCamera;
using Xunit;

namespace ChallengerNET.Tests.Cameras
{
    /// <summary>
    /// The camera pages: a camera node under Sensors/Cameras whose video service is the stand-in camera.
    /// </summary>
    [Collection("Site")]
    public class CameraTests
    {
        private readonly SiteFixture _site;

        public CameraTests(SiteFixture site)
        {
            _site = site;
        }

        private CameraStandIn Camera(string name, Color color)
        {
            var camera = new CameraStandIn(0, CameraStandIn.Picture(64, 48, color));
            string node = Path.Combine("Sensors", "Cameras", name);
            _site.WriteProperty(node, "IsStreaming", "True");
            _site.WriteProperty(node, "IsCamOn", "True");
            _site.WriteProperty(node, "StreamingPort", camera.Port.ToString());
            return camera;
        }

        private static async Task<Color> PictureOf(HttpClient client, string page)
        {
            string source = WebUtility.HtmlDecode(Regex.Match(page, "value=\"(/Visi2/_Library/Cam.ashx[^\"]*)\"").Groups[1].Value);
            Assert.NotEmpty(source);
            HttpResponseMessage response = await client.GetAsync(source.Substring("/Visi2/".Length));
            Assert.Equal("image/jpeg", response.Content.Headers.ContentType.MediaType);
            using (var bitmap = new Bitmap(await response.Content.ReadAsStreamAsync()))
            {
                return bitmap.GetPixel(10, 10);
            }
        }

        [Fact]
        public async Task ViewVideoCameraShowsThePictureOfTheCamera()
        {
            using (Camera("Garden", Color.Red))
            {
                HttpClient client = _site.NewClient();
                string page = await client.GetStringAsync("Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx?cam=Garden");

                Color pixel = await PictureOf(client, page);

                Assert.True(pixel.R > 200 && pixel.G < 60 && pixel.B < 60, pixel.ToString());
            }
        }

        [Fact]
        public async Task CameraWindowShowsThePictureOfTheCamera()
        {
            using (Camera("Door", Color.Blue))
            {
                HttpClient client = _site.NewClient();
                string page = await client.GetStringAsync("Panels/Computer/Assistants/VideoCamera/CameraWindow.aspx?cam=Door");

                Color pixel = await PictureOf(client, page);

                Assert.True(pixel.B > 200 && pixel.R < 60 && pixel.G < 60, pixel.ToString());
            }
        }

        [Fact]
        public async Task PopUpCameraZoomsIntoTheCameraView()
        {
            _site.WriteProperty(Path.Combine("Sensors", "Cameras", "Porch"), "StandPic_PicPerMin", "30");
            HttpClient client = _site.NewClient();
            string url = "Panels/Computer/Assistants/VideoCamera/PopUpCamera.aspx?path=" + WebUtility.UrlEncode("/Sensors/Cameras/Porch");
            string answer = await Click(client, url, "ButtonViewCamPic");

            Assert.Contains("ViewVideoCamera.aspx?cam=Porch", answer);
        }

        [Fact]
        public async Task PopUpCameraKeepsEachVisitorsWayBack()
        {
            _site.WriteProperty(Path.Combine("Sensors", "Cameras", "Porch"), "StandPic_PicPerMin", "30");
            string url = "Panels/Computer/Assistants/VideoCamera/PopUpCamera.aspx?path=" + WebUtility.UrlEncode("/Sensors/Cameras/Porch");
            HttpClient first = _site.NewClient();
            first.DefaultRequestHeaders.Referrer = new System.Uri("http://localhost/Visi2/FirstVisitorsMap.aspx");
            string page = await first.GetStringAsync(url);
            HttpClient second = _site.NewClient();
            second.DefaultRequestHeaders.Referrer = new System.Uri("http://localhost/Visi2/SecondVisitorsMap.aspx");
            await second.GetStringAsync(url);

            string answer = await Post(first, url, page, "ButtonViewCamPic");

            Assert.Contains("FirstVisitorsMap", answer);
            Assert.DoesNotContain("SecondVisitorsMap", answer);
        }

        [Fact]
        public async Task ViewVideoCameraOpensTheCameraConfiguration()
        {
            HttpClient client = _site.NewClient();

            string answer = await Click(client, "Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx?cam=Garden", "ButtonCfg");

            Assert.Contains("VideoCamera/ConfigVideoCamera.aspx?entryname=Garden", answer);
        }

        private static async Task<string> Click(HttpClient client, string url, string button)
        {
            return await Post(client, url, await client.GetStringAsync(url), button);
        }

        private static async Task<string> Post(HttpClient client, string url, string page, string button)
        {
            var form = new System.Collections.Generic.Dictionary<string, string>
            {
                ["__VIEWSTATE"] = WebUtility.HtmlDecode(Regex.Match(page, "id=\"__VIEWSTATE\" value=\"([^\"]*)\"").Groups[1].Value),
                ["__EVENTVALIDATION"] = WebUtility.HtmlDecode(Regex.Match(page, "id=\"__EVENTVALIDATION\" value=\"([^\"]*)\"").Groups[1].Value),
                ["__EVENTTARGET"] = Regex.Match(page, "name=\"([^\"]*" + button + "\\$ImageButton)\"").Groups[1].Value,
                ["__EVENTARGUMENT"] = string.Empty,
            };

            return await (await client.PostAsync(url, new FormUrlEncodedContent(form))).Content.ReadAsStringAsync();
        }
    }
}
