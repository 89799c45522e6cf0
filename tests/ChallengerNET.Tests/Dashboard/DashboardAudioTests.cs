using System;
using System.IO;
using System.Text.RegularExpressions;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Dashboard
{
    /// <summary>
    /// The dashboard (~/Panels/Computer/Dashboard/Dashboard.aspx) shows an audio widget (074 WidgetAudio) for a
    /// media zone the dashboard node holds (Controls/Dashboard/Audio_&lt;zone&gt;): its play button shows
    /// whether the zone plays. The zone and the widget the test adds are removed afterwards.
    /// </summary>
    [Collection("Site")]
    public class DashboardAudioTests : IDisposable
    {
        private const string Zone = "Actors/MediaTubes/Kitchen speaker";

        private readonly SiteFixture _site;

        public DashboardAudioTests(SiteFixture site)
        {
            _site = site;
        }

        public void Dispose()
        {
            Directory.Delete(Path.Combine(_site.DataRoot, Zone), true);
            Directory.Delete(Path.Combine(_site.DataRoot, "Controls", "Dashboard", "Audio_Kitchen speaker"), true);
        }

        [Fact]
        public async Task TheAudioWidgetShowsWhetherItsZonePlays()
        {
            _site.WriteProperty(Zone, "ActPlaying", "Radio");
            Directory.CreateDirectory(Path.Combine(_site.DataRoot, "Controls", "Dashboard", "Audio_Kitchen speaker"));

            string page = await _site.NewClient().GetStringAsync("Panels/Computer/Dashboard/Dashboard.aspx");

            string widget = Regex.Match(page, "type=\"AudioPlayer\" entryName=\"Kitchen speaker\".*?tmi-(play|pause)", RegexOptions.Singleline).Groups[1].Value;
            Assert.Equal("pause", widget);
        }
    }
}
