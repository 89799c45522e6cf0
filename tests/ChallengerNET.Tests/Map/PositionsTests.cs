using System.IO;
using System.Net;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The positions assistant ~/Panels/Computer/Assistants/Positioning/Positions.aspx in the served site: it
    /// opens on a sensor's position, and its page method hands the map the sensor's position history
    /// (repeats joined, lines without a position left out). A sensor that does not exist is refused.
    /// </summary>
    [Collection("Site")]
    public class PositionsTests
    {
        private const string Page = "Panels/Computer/Assistants/Positioning/Positions.aspx";

        private readonly SiteFixture _site;

        public PositionsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task ThePageOpensOnTheSensorsPositionAndShowsItsHistory()
        {
            _site.WriteProperty("Sensors/Tracker/Bike", "ActPosition", "47.5;8.25");
            File.WriteAllText(Path.Combine(_site.DataRoot, "Sensors/Tracker/Bike/PositionLog.txt"),
                "2024-01-01 10:00;47.5;8.25;400;-80;7\n2024-01-01 10:05;47.5;8.25;400;-81;7\nno fix\n2024-01-01 10:10;47.6;8.3\n");
            HttpClient client = _site.NewClient();

            string page = await client.GetStringAsync(Page + "?path=Sensors%2FTracker%2FBike");
            Assert.Contains("initParams(47.5, 8.25,", page);

            var body = new StringContent("{\"path\":\"Sensors%2FTracker%2FBike\"}", Encoding.UTF8, "application/json");
            string history = await (await client.PostAsync(Page + "/LoadHistoryData", body)).Content.ReadAsStringAsync();
            Assert.Equal("{\"d\":\"2024-01-01 10:10;47.6;8.3;0;;;;50|2024-01-01 10:00;47.5;8.25;400;-80;7;;51|\"}", history);
        }

        [Fact]
        public async Task ASensorThatDoesNotExistIsRefused()
        {
            HttpResponseMessage response = await _site.NewClient().GetAsync(Page + "?path=Sensors%2FTracker%2FNowhere");

            Assert.Equal(HttpStatusCode.Redirect, response.StatusCode);
            Assert.Contains("GeneralError.aspx", response.Headers.Location.ToString());
        }
    }
}
