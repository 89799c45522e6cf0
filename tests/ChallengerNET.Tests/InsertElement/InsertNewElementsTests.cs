using System.Threading.Tasks;
using ChallengerNET.Tests.Interfaces;
using Xunit;

namespace ChallengerNET.Tests.InsertElement
{
    /// <summary>
    /// ~/Panels/Computer/Assistants/InsertElement/InsertNewElements.aspx (030): the cards that lead
    /// to the ways of adding a device (008).
    /// </summary>
    [Collection("Site")]
    public class InsertNewElementsTests
    {
        private const string Page = AssistantClient.Assistants + "InsertElement/InsertNewElements.aspx";
        private readonly SiteFixture _site;

        public InsertNewElementsTests(SiteFixture site)
        {
            _site = site;
        }

        [Fact]
        public async Task TheManualCardLeadsToCreatingAnElementAtThePlaceChosenOnTheMap()
        {
            string page = await new AssistantClient(_site).Get(Page + "?Map=Lost_And_Found&PosX=10&PosY=20");

            Assert.Contains("/Visi2/Panels/Computer/Map/CreateNewElement.aspx?Map=Lost_And_Found&amp;X=10&amp;Y=20&amp;BackAds=", page);
        }

        [Fact]
        public async Task TheManualCardLeadsBackAlsoWithoutAPlace()
        {
            string page = await new AssistantClient(_site).Get(Page);

            Assert.Contains("/Visi2/Panels/Computer/Map/CreateNewElement.aspx?BackAds=", page);
        }

        [Fact]
        public async Task ADeviceAnInterfaceFoundIsOfferedForInsertion()
        {
            QueueDevice("KissNet_0007");

            string page = await new AssistantClient(_site).Get(Page);

            Assert.Contains("CallInsertDevice(&#39;KissNet&#39;, &#39;KissNet_0007&#39;, ", page);
        }

        [Fact]
        public async Task ADeviceTheSystemHidesIsNotOffered()
        {
            QueueDevice("KissNet_0008");
            _site.WriteProperty(Queue + "KissNet_0008", "IsHiddenBySystem", "True");

            string page = await new AssistantClient(_site).Get(Page);

            Assert.DoesNotContain("data-devicename=\"KissNet_0008\"", page);
        }

        private const string Queue = "Controls/ReadyToAssign/KissNet/NewDeviceQueue/";

        private void QueueDevice(string name)
        {
            _site.WriteProperty(Queue + name, "Interface", "KissNet");
            _site.WriteProperty(Queue + name, "DeviceId", name.Substring(name.IndexOf('_') + 1));
        }
    }
}
