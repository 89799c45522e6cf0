using System.IO;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.InsertElement
{
    /// <summary>
    /// The insert assistants ~/Panels/Computer/Assistants/InsertElement/{HuePage, CelloPage}.aspx and
    /// the page methods of AjaxInsertElement.aspx (030, 008) on the devices the interfaces found
    /// (Controls/ReadyToAssign).
    /// </summary>
    [Collection("Site")]
    public class InsertPagesTests
    {
        private const string Folder = AssistantClient.Assistants + "InsertElement/";
        private const string Queue = "Controls/ReadyToAssign/KissNet/NewDeviceQueue/";
        private readonly SiteFixture _site;

        public InsertPagesTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheHueAssistantLeadsBackToTheInsertPageOfTheSameSpot()
        {
            string page = await new AssistantClient(_site).Get(Folder + "HuePage.aspx?Map=Kitchen&PosX=40");

            Assert.Contains("InsertNewElements.aspx?Map=Kitchen&amp;PosX=40", page);
        }

        [Fact]
        public async Task TheCelloAssistantLeadsBackToItsMap()
        {
            string page = await new AssistantClient(_site).Get(Folder + "CelloPage.aspx?Map=Kitchen");

            Assert.Contains("ShowMap.aspx?Map=Kitchen", page);
        }

        [Fact]
        public async Task HidingAFoundDeviceMarksItHiddenByTheUser()
        {
            _site.WriteProperty(Queue + "KissNet_0071", "Interface", "KissNet");

            string answer = await Call("HideDevice", "{\\\"InterfaceName\\\":\\\"KissNet\\\",\\\"DeviceName\\\":\\\"KissNet_0071\\\"}");

            Assert.Equal("{\"d\":\"\"}", answer);
            Assert.Equal("True", new AssistantClient(_site).Read(Queue + "KissNet_0071", "IsHiddenByUser"));
        }

        [Fact]
        public async Task DataThatIsNotJsonIsRefused()
        {
            string answer = await Call("InsertDevice", "KissNet_0079");

            Assert.Equal("{\"d\":\"Error serializing Json\"}", answer);
        }

        [Fact]
        public async Task InsertingADeviceNoLongerFoundSaysSo()
        {
            _site.WriteProperty(Queue + "KissNet_0074", "Interface", "KissNet");

            string answer = await Call("InsertDevice", "{\\\"InterfaceName\\\":\\\"KissNet\\\",\\\"DeviceName\\\":\\\"KissNet_0073\\\"}");

            Assert.Equal("{\"d\":\"Error: Device not found\"}", answer);
        }

        private async Task<string> Call(string method, string data)
        {
            HttpResponseMessage response = await _site.NewClient().PostAsync(Folder + "AjaxInsertElement.aspx/" + method,
                new StringContent("{\"data\":\"" + data + "\"}", Encoding.UTF8, "application/json"));
            return await response.Content.ReadAsStringAsync();
        }
    }
}
