using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests
{
    /// <summary>
    /// The pages' polling through AjaxUpdate's page methods, as their scripts call them.
    /// </summary>
    [Collection("Site")]
    public class AjaxUpdateTests
    {
        private readonly SiteFixture _site;

        public AjaxUpdateTests(SiteFixture site)
        {
            _site = site;
        }

        private static async Task<string> CallAsync(HttpClient client, string method, string json)
        {
            HttpResponseMessage response = await client.PostAsync("Panels/Computer/Main/AjaxUpdate.aspx/" + method,
                new StringContent(json, Encoding.UTF8, "application/json"));
            return await response.Content.ReadAsStringAsync();
        }

        [Fact]
        public async Task CallPanelHandsOutTheQueuedAddressOnce()
        {
            _site.WriteProperty("Sensors/MMIs/Hall", "CallPanel", "http://door/cam");
            HttpClient client = _site.NewClient();
            await client.GetAsync("Default.aspx?MMIName=Hall");

            Assert.Equal("{\"d\":\"http://door/cam\"}", await CallAsync(client, "GetCallPanel", "{}"));
            Assert.Equal("{\"d\":null}", await CallAsync(client, "GetCallPanel", "{}"));
        }

        [Fact]
        public async Task StringsKeptInTheSessionReadBackByTheirId()
        {
            HttpClient client = _site.NewClient();
            string stored = await CallAsync(client, "SetStringToSession", "{\"s\":\"abc\"}");
            string id = stored.Substring(6, stored.Length - 8);

            Assert.Equal("{\"d\":\"abc\"}", await CallAsync(client, "GetStringFromSession", "{\"id\":\"" + id + "\"}"));
            Assert.Equal("{\"d\":\"\"}", await CallAsync(_site.NewClient(), "GetStringFromSession", "{\"id\":\"" + id + "\"}"));
            Assert.Equal("{\"d\":false}", await CallAsync(client, "IsVisiLocked", "{}"));
        }
    }
}
