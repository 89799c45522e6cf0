using System.IO;
using System.Net;
using System.Net.Http;
using System.Threading.Tasks;
using Xunit;

namespace ChallengerNET.Tests.Support
{
    /// <summary>
    /// The remote-access pages (Visual Basic, 016 and 196 in ChallengerNET.VB), requested over
    /// HTTP from the served site.
    /// </summary>
    [Collection("Site")]
    public class RemoteAccessTests
    {
        private const string RemoteAccess = "Panels/Computer/Assistants/RemoteAccess/";

        private readonly SiteFixture _site;

        public RemoteAccessTests(SiteFixture site)
        {
            _site = site;
        }

        private string RemoteSupportText(string name)
        {
            return File.ReadAllText(Path.Combine(_site.DataRoot, "System", "RemoteSupport", name + ".txt"));
        }

        [Fact]
        public async Task StartingRemoteSupportRecordsTheDialWithoutThePassword()
        {
            _site.WriteProperty("System/RemoteSupport", "RasEntry", "Dial line");
            _site.WriteProperty("System/RemoteSupport", "Username", "tech");
            _site.WriteProperty("System/RemoteSupport", "Passwort", "s3cret");
            HttpClient client = _site.NewClient();

            // The dial itself runs "CMD.Exe /c RasDial ...", Windows' dial-up, which this host has
            // not: the request ends in an error after the status is written.
            await client.GetAsync(RemoteAccess + "RemoteSopport.aspx?CMD=Start");

            Assert.Equal("Started", RemoteSupportText("Status"));
            Assert.Equal("RasDial \"Dial line\" \"tech\" \"[Password]\"\r\n", RemoteSupportText("DialProtocol"));
            string page = await client.GetStringAsync(RemoteAccess + "Default.aspx");
            Assert.Contains("RemoteSopport.aspx?CMD=Stop", page);
        }

        [Fact]
        public async Task StoppingRemoteSupportHangsUp()
        {
            _site.WriteProperty("System/RemoteSupport", "RasEntry", "Dial line");
            _site.WriteProperty("System/RemoteSupport", "Status", "Started");
            HttpClient client = _site.NewClient();

            await client.GetAsync(RemoteAccess + "RemoteSopport.aspx?CMD=Stop");

            Assert.Equal("Stoped", RemoteSupportText("Status"));
            Assert.Equal("RasDial \"Dial line\" /DISCONNECT \r\n", RemoteSupportText("DialProtocol"));
            HttpResponseMessage response = await client.GetAsync(RemoteAccess + "RemoteSopport.aspx");
            Assert.Equal(HttpStatusCode.OK, response.StatusCode);
            Assert.Contains("RemoteSopport.aspx?CMD=Start", await response.Content.ReadAsStringAsync());
        }

        [Fact]
        public async Task TheLogFileIsShownLineByLine()
        {
            _site.WriteProperty("DialLog", "Dial", "CONNECT 9600\r\n<ok>");

            string page = await _site.NewClient().GetStringAsync(RemoteAccess + "GetLogFile.aspx?File=" + WebUtility.UrlEncode(Path.Combine(_site.DataRoot, "DialLog", "Dial.txt")));

            Assert.Contains("CONNECT 9600<br>&lt;ok&gt;", page);
        }

        [Fact]
        public async Task NoFileOutsideTheDataRootIsShown()
        {
            string outside = Path.Combine(Path.GetDirectoryName(_site.DataRoot), "Secret.txt");
            File.WriteAllText(outside, "Not for the browser");
            string file = Path.Combine(_site.DataRoot, "log") + "\\..\\..\\Secret.txt";

            string page = await _site.NewClient().GetStringAsync(RemoteAccess + "GetLogFile.aspx?File=" + WebUtility.UrlEncode(file));

            Assert.DoesNotContain("Not for the browser", page);
        }

        [Fact]
        public async Task ARemotePageIsPassedOn()
        {
            string url = _site.Url + "Panels/Computer/Main/BrowserVersion.aspx";

            string page = await _site.NewClient().GetStringAsync(RemoteAccess + "GetRemoteSite.aspx?URL=" + WebUtility.UrlEncode(url));

            // The page is fetched with the user agent the code sends.
            Assert.Contains("Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)", page);
        }

        [Fact]
        public async Task OnlyWebAddressesAreFetched()
        {
            string page = await _site.NewClient().GetStringAsync(RemoteAccess + "GetRemoteSite.aspx?URL=" + WebUtility.UrlEncode("file://" + Path.Combine(_site.DataRoot, "log", "EventLog.txt")));

            Assert.Contains("<http><Body><font face=\"Arial\" color=\"#cccccc\"><center>", page);
            Assert.DoesNotContain("HomeBase data root", page);
        }
    }
}
