// Stands for the KNX Falcon SDK bus access (Knx.Bus.Common.Configuration), which isn't served:
// the connector parameters 216 sets, nothing more.

namespace Knx.Bus.Common.Configuration
{
    public abstract class ConnectorParameters
    {
        public string Name { get; set; }
    }

    /// <summary>
    /// A KNXnet/IP tunnel. The stand-in bus uses only the port; it always talks to 127.0.0.1.
    /// </summary>
    public class KnxIpTunnelingConnectorParameters : ConnectorParameters
    {
        public KnxIpTunnelingConnectorParameters(string hostNameOrAddress, ushort portNumber, bool useDefaultSettingsParser)
        {
            HostNameOrAddress = hostNameOrAddress;
            PortNumber = portNumber;
            UseDefaultSettingsParser = useDefaultSettingsParser;
        }

        public string HostNameOrAddress { get; }

        public ushort PortNumber { get; }

        public bool UseDefaultSettingsParser { get; }
    }

    public class KnxIpRoutingConnectorParameters : ConnectorParameters
    {
        public string MulticastAddress { get; set; }

        public string LocalAddress { get; set; }
    }

    public class UsbConnectorParameters : ConnectorParameters
    {
        public string DeviceId { get; set; }

        public HidPath HidPath { get; set; }
    }

    public class HidPath
    {
        public HidPath(string path)
        {
            Path = path;
        }

        public string Path { get; }

        public override string ToString()
        {
            return Path;
        }
    }
}
