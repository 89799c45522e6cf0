using System.Drawing;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Images
{
    /// <summary>
    /// A browser asks for a page's button pictures several at a time: the picture generator draws every one
    /// of them and the site keeps serving.
    /// </summary>
    [Collection("Site")]
    public class ButtonPicturesTests
    {
        private const string SystemPage = "Panels/Computer/Assistants/System/System.aspx";

        private readonly SiteFixture _site;

        public ButtonPicturesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ManyButtonPicturesAskedForAtOnceAreAllDrawnAndTheSiteKeepsServing()
        {
            HttpClient client = _site.NewClient();
            string page = await client.GetStringAsync(SystemPage);
            string[] buttons = Regex.Matches(page, "src=\"(/Visi2/UserControls/ControlImageGenerator\\.aspx\\?[^\"]*)\"")
                .Cast<Match>().Select(m => WebUtility.HtmlDecode(m.Groups[1].Value)).Distinct().ToArray();
            Assert.NotEmpty(buttons);

            for (int round = 0; round < 3; round++)
            {
                // 20 different pictures at once: the page's buttons, each with its own caption.
                await Task.WhenAll(Enumerable.Range(0, 20).Select(async i =>
                {
                    string button = buttons[i % buttons.Length];
                    HttpResponseMessage response = await client.GetAsync(button + "&Text=Label-" + round + "-" + i);
                    Assert.Equal("image/png", response.Content.Headers.ContentType.MediaType);
                    using (var image = new Bitmap(new MemoryStream(await response.Content.ReadAsByteArrayAsync())))
                    {
                        Assert.Equal(Regex.Match(button, "&W=(\\d+)").Groups[1].Value, image.Width.ToString());
                    }
                }));
            }

            Assert.Contains("ControlImageGenerator.aspx", await client.GetStringAsync(SystemPage));
        }
    }
}
