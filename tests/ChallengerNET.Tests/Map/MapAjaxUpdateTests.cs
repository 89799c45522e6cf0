using System.IO;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Map
{
    /// <summary>
    /// The map's page methods ~/Panels/Computer/Map/AjaxUpdate.aspx in the served site: a click on a relay's
    /// symbol switches it through ScriptRunner (its default single click toggles it); a path out of the
    /// data root is refused.
    /// </summary>
    [Collection("Site")]
    public class MapAjaxUpdateTests
    {
        private readonly SiteFixture _site;

        public MapAjaxUpdateTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task AClickOnARelaySwitchesIt()
        {
            string relais = Path.Combine("Actors", "Relais", "SampleRelais");
            _site.WriteProperty(relais, "ActValue", "0");

            string answer = await Call("SingleClickElement", "Actor20UniversalSwitch1|click|%5cActors%5cRelais%5cSampleRelais");

            Assert.Equal("{\"d\":\"Actor20UniversalSwitch1\"}", answer);
            Assert.Equal("1", File.ReadAllText(Path.Combine(_site.DataRoot, relais, "ProcValue.txt")).Trim('\uFEFF'));
        }

        [Fact]
        public async Task APathOutOfTheDataRootIsRefused()
        {
            string answer = await Call("UpdateElement", "Actor20UniversalSwitch1|Actor20UniversalSwitch1|%5c..%5c..%5cetc");

            Assert.Equal("{\"d\":\"\"}", answer);
        }

        private async Task<string> Call(string method, string info)
        {
            HttpResponseMessage response = await _site.NewClient().PostAsync("Panels/Computer/Map/AjaxUpdate.aspx/" + method,
                new StringContent("{\"info\":\"" + info + "\"}", Encoding.UTF8, "application/json"));
            response.EnsureSuccessStatusCode();
            return await response.Content.ReadAsStringAsync();
        }
    }
}
