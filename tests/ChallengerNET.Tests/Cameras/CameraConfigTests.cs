using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using IpCamera;
using ChallengerNET.Tests.Media;
using Xunit;

namespace ChallengerNET.Tests.Cameras
{
    /// <summary>
    /// The camera's configuration: ConfigVideoCamera on a camera node under Sensors/Cameras.
    /// </summary>
    [Collection("Site")]
    public class CameraConfigTests
    {
        private const string Config = "Panels/Computer/Assistants/VideoCamera/ConfigVideoCamera.aspx?entryname=";

        private readonly SiteFixture _site;

        public CameraConfigTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ConfigVideoCameraSavesTheStreamingPortThatTheCameraViewUses()
        {
            using (var camera = new CameraStandIn(0, CameraStandIn.Picture(64, 48, Color.Lime)))
            {
                Camera("Shed", "1");
                HttpClient client = _site.NewClient();
                string page = await client.GetStringAsync(Config + "Shed");

                page = await ConfigForm.Post(client, Config + "Shed", page, "ButtonEditStreamingPort$ImageButton", new Dictionary<string, string>());
                await ConfigForm.Post(client, Config + "Shed", page, "ConfigTabCommon$ButtonSave1$ImageButton", new Dictionary<string, string> { ["TextBoxStreamingPort"] = camera.Port.ToString() });

                Assert.Equal(camera.Port.ToString(), Read("Shed", "StreamingPort"));
                string view = await client.GetStringAsync("Panels/Computer/Assistants/VideoCamera/ViewVideoCamera.aspx?cam=Shed");
                string source = WebUtility.HtmlDecode(Regex.Match(view, "value=\"/Visi2/(_Library/Cam.ashx[^\"]*)\"").Groups[1].Value);
                using (var bitmap = new Bitmap(await (await client.GetAsync(source)).Content.ReadAsStreamAsync()))
                {
                    Color pixel = bitmap.GetPixel(10, 10);
                    Assert.True(pixel.G > 200 && pixel.R < 60 && pixel.B < 60, pixel.ToString());
                }
            }
        }

        [Fact]
        public async Task ConfigVideoCameraKeepsThePortUnlessItsEditButtonWasClicked()
        {
            Camera("Barn", "8081");
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(Config + "Barn");

            await ConfigForm.Post(client, Config + "Barn", page, "ConfigTabCommon$ButtonSave1$ImageButton", new Dictionary<string, string> { ["TextBoxStreamingPort"] = "9999" });

            Assert.Equal("8081", Read("Barn", "StreamingPort"));
            Assert.Equal("WMV", Read("Barn", "VideoCodec"));
        }

        private void Camera(string name, string port)
        {
            string node = Path.Combine("Sensors", "Cameras", name);
            _site.WriteProperty(node, "IsStreaming", "True");
            _site.WriteProperty(node, "IsCamOn", "True");
            _site.WriteProperty(node, "StreamingPort", port);
        }

        private string Read(string camera, string name)
        {
            string file = Path.Combine(_site.DataRoot, "Sensors", "Cameras", camera, name + ".txt");
            Assert.True(File.Exists(file), file);
            return File.ReadAllText(file).Trim('\uFEFF', ' ', '\r', '\n');
        }
    }
}
