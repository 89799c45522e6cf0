using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Cameras
{
    /// <summary>
    /// The camera handler ~/_Library/Cam.ashx in the served site: it answers a camera's last picture; for a
    /// camera that does not exist, a picture of the message.
    /// </summary>
    [Collection("Site")]
    public class CamTests
    {
        private readonly SiteFixture _site;

        public CamTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheCamerasLastPictureIsAnswered()
        {
            string camera = Path.Combine(_site.DataRoot, "Sensors", "Cameras", "Driveway");
            Directory.CreateDirectory(camera);
            using (var picture = new Bitmap(120, 90))
            {
                picture.Save(Path.Combine(camera, "StandPic_Picture.jpg"), ImageFormat.Jpeg);
            }

            using (Image answer = await Get("Driveway"))
            {
                Assert.Equal(new Size(120, 90), answer.Size);
            }
        }

        [Fact]
        public async Task AnUnknownCameraGetsTheMessagePicture()
        {
            using (Image answer = await Get("NoSuchCam"))
            {
                Assert.Equal(new Size(640, 480), answer.Size);
            }
        }

        private async Task<Image> Get(string camera)
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync("_Library/Cam.ashx?cam=" + camera);
            response.EnsureSuccessStatusCode();
            Assert.Equal("image/jpeg", response.Content.Headers.ContentType.MediaType);
            return Image.FromStream(new MemoryStream(await response.Content.ReadAsByteArrayAsync()));
        }
    }
}
