using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using InterfacesAndClasses2;
using Xunit;

namespace InterfacesAndClasses2.Tests
{
    public class NetworkHelperTests
    {
        [Fact]
        public void LocalEndPointTowardsLoopbackIsLoopback()
        {
            Assert.Equal(IPAddress.Loopback, NetworkHelper.GetIpAddressLocalEndPoint(IPAddress.Loopback));
        }

        [Fact]
        public void ActiveInterfacesLeaveOutLoopbackAndAnUnknownNameGivesNull()
        {
            Assert.DoesNotContain(NetworkHelper.GetActiveNetworkInterfaces(), n => n.IPAddress.StartsWith("127."));
            // KnxEts5Connection keeps no local address when the saved name matches no adapter.
            Assert.Null(NetworkHelper.GetNetworkInterface("no such adapter", true));
        }

        [Fact]
        public void AdapterUpdateWithoutWindowsGivesAMessageInsteadOfThrowing()
        {
            var nic = new NetworkHelper.NetworkInterface { Description = "eth", InternalId = "1", IPAddress = "127.0.0.1" };

            Assert.StartsWith("The settings of eth could not be saved", NetworkHelper.UpdateNetworkAdapter(nic));
        }

        [Fact]
        public void FirewallRuleWithoutWindowsThrowsForTheCallersCatch()
        {
            Assert.ThrowsAny<Exception>(() => NetworkHelper.AddIncomingFirewallRule(
                "Test", "Test rule", ProtocolType.Udp, "/tmp/none.exe", "", "Firewall group"));
        }
    }

    public class RegistryHelperTests
    {
        static RegistryHelperTests()
        {
            // Mono keeps its registry in files; this keeps the tests out of the machine's store.
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH",
                Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()));
        }

        [Fact]
        public void ApplicationKeyIsEmptyUntilSetAndThenReadBack()
        {
            string name = "Key" + Guid.NewGuid().ToString("N");
            Assert.Equal(string.Empty, RegistryHelper.GetApplicationKey(name));

            RegistryHelper.SetApplicationKey(name, "ABC-123");

            Assert.Equal("ABC-123", RegistryHelper.GetApplicationKey(name));
        }
    }

    public class IniHelperTests
    {
        [Fact]
        public void ShortcutUrlIsReadAndAMissingKeyIsEmpty()
        {
            string file = Path.GetTempFileName();
            try
            {
                File.WriteAllText(file, "[Other]\r\nURL=wrong\r\n[InternetShortcut]\r\nurl = http://127.0.0.1/doc\r\n");
                var ini = new IniHelper(file);

                Assert.Equal("http://127.0.0.1/doc", ini.IniReadValue("InternetShortcut", "URL"));
                Assert.Equal(string.Empty, ini.IniReadValue("ShortCut", "URL"));
            }
            finally
            {
                File.Delete(file);
            }
        }
    }
}
