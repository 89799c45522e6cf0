using System.IO;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The floor plan ~/Panels/Computer/Map/ShowMap.aspx in the served site: it shows the devices placed
    /// on the map, marked unlicensed (CPPS answers unlicensed here).
    /// </summary>
    [Collection("Site")]
    public class ShowMapTests
    {
        private readonly SiteFixture _site;

        public ShowMapTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheMapShowsItsDevicesMarkedUnlicensed()
        {
            string relais = Path.Combine("Actors", "Relais", "SampleRelais");
            _site.WriteProperty(relais, "PosP", "SampleMap");
            _site.WriteProperty(relais, "PosX", "120");
            try
            {
                string page = await _site.NewClient().GetStringAsync("Panels/Computer/Map/ShowMap.aspx?Map=SampleMap");

                Assert.Contains("id=\"Actor20UniversalSwitch1\"", page);
                Assert.Contains("left:120px", page);
                Assert.Contains("class=\"mapelement actor unlicensed\"", page);
            }
            finally
            {
                _site.DeleteProperty(relais, "PosP");
                _site.DeleteProperty(relais, "PosX");
            }
        }
    }
}
