using System;
using System.Collections.Generic;
using System.Linq;
using System.Management;
using System.Net;
using System.Net.NetworkInformation;
using System.Net.Sockets;

namespace InterfacesAndClasses2
{
    public class NetworkHelper
    {
        /// <summary>
        /// The IPv4 settings of one network adapter. Changed values take effect through
        /// <see cref="UpdateNetworkAdapter"/>.
        /// </summary>
        public class NetworkInterface
        {
            public string Name { get; set; }
            public string Description { get; set; }

            /// <summary>
            /// The adapter's IPv4 interface index as text; usable in control IDs.
            /// </summary>
            public string InternalId { get; set; }

            public bool DhcpEnabled { get; set; }
            public string IPAddress { get; set; }
            public string SubnetMask { get; set; }
            public string Gateway { get; set; }
            public string Dns1 { get; set; }
            public string Dns2 { get; set; }
        }

        /// <summary>
        /// The adapters that are up, without the loopback adapter.
        /// </summary>
        public static List<NetworkInterface> GetActiveNetworkInterfaces()
        {
            return GetNetworkInterfaces(true);
        }

        /// <summary>
        /// The adapter with the given description (as listed by
        /// <see cref="GetActiveNetworkInterfaces"/>), among the active ones only when
        /// <paramref name="activeOnly"/> is set; null when there is none.
        /// </summary>
        public static NetworkInterface GetNetworkInterface(string description, bool activeOnly)
        {
            return GetNetworkInterfaces(activeOnly).FirstOrDefault(n => n.Description == description);
        }

        private static List<NetworkInterface> GetNetworkInterfaces(bool activeOnly)
        {
            var result = new List<NetworkInterface>();
            foreach (System.Net.NetworkInformation.NetworkInterface adapter in System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces())
            {
                if (!adapter.Supports(NetworkInterfaceComponent.IPv4) ||
                    (activeOnly && (adapter.OperationalStatus != OperationalStatus.Up || adapter.NetworkInterfaceType == NetworkInterfaceType.Loopback)))
                {
                    continue;
                }
                IPInterfaceProperties properties = adapter.GetIPProperties();
                UnicastIPAddressInformation address = properties.UnicastAddresses.FirstOrDefault(a => a.Address.AddressFamily == AddressFamily.InterNetwork);
                GatewayIPAddressInformation gateway = properties.GatewayAddresses.FirstOrDefault(g => g.Address.AddressFamily == AddressFamily.InterNetwork);
                List<IPAddress> dns = properties.DnsAddresses.Where(d => d.AddressFamily == AddressFamily.InterNetwork).ToList();
                IPv4InterfaceProperties ipv4 = properties.GetIPv4Properties();
                result.Add(new NetworkInterface
                {
                    Name = adapter.Name,
                    Description = adapter.Description,
                    InternalId = ipv4.Index.ToString(),
                    DhcpEnabled = ipv4.IsDhcpEnabled,
                    IPAddress = address?.Address.ToString() ?? string.Empty,
                    SubnetMask = address?.IPv4Mask?.ToString() ?? string.Empty,
                    Gateway = gateway?.Address.ToString() ?? string.Empty,
                    Dns1 = dns.Count > 0 ? dns[0].ToString() : string.Empty,
                    Dns2 = dns.Count > 1 ? dns[1].ToString() : string.Empty,
                });
            }
            return result;
        }

        /// <summary>
        /// Applies the adapter's settings through Windows (WMI): DHCP, or the fixed address, mask,
        /// gateway and DNS servers. Returns the message to show the user, also when it failed.
        /// </summary>
        public static string UpdateNetworkAdapter(NetworkInterface networkInterface)
        {
            try
            {
                using (var searcher = new ManagementObjectSearcher(
                    "SELECT * FROM Win32_NetworkAdapterConfiguration WHERE InterfaceIndex = " + int.Parse(networkInterface.InternalId)))
                {
                    foreach (ManagementObject configuration in searcher.Get())
                    {
                        var dns = new[] { networkInterface.Dns1, networkInterface.Dns2 }.Where(d => !string.IsNullOrWhiteSpace(d)).ToArray();
                        if (networkInterface.DhcpEnabled)
                        {
                            CheckResult(configuration.InvokeMethod("EnableDHCP", null, null), "EnableDHCP");
                            dns = null;
                        }
                        else
                        {
                            ManagementBaseObject staticParameters = configuration.GetMethodParameters("EnableStatic");
                            staticParameters["IPAddress"] = new[] { networkInterface.IPAddress };
                            staticParameters["SubnetMask"] = new[] { networkInterface.SubnetMask };
                            CheckResult(configuration.InvokeMethod("EnableStatic", staticParameters, null), "EnableStatic");

                            ManagementBaseObject gatewayParameters = configuration.GetMethodParameters("SetGateways");
                            gatewayParameters["DefaultIPGateway"] = new[] { networkInterface.Gateway };
                            gatewayParameters["GatewayCostMetric"] = new[] { 1 };
                            CheckResult(configuration.InvokeMethod("SetGateways", gatewayParameters, null), "SetGateways");
                        }
                        ManagementBaseObject dnsParameters = configuration.GetMethodParameters("SetDNSServerSearchOrder");
                        dnsParameters["DNSServerSearchOrder"] = dns;
                        CheckResult(configuration.InvokeMethod("SetDNSServerSearchOrder", dnsParameters, null), "SetDNSServerSearchOrder");
                        return "The settings of " + networkInterface.Description + " were saved.";
                    }
                }
                return "The network adapter " + networkInterface.Description + " was not found.";
            }
            catch (Exception ex)
            {
                return "The settings of " + networkInterface.Description + " could not be saved: " + ex.Message;
            }
        }

        /// <summary>
        /// WMI answers 0 for done and 1 for done after a restart; anything else is an error.
        /// </summary>
        private static void CheckResult(ManagementBaseObject result, string method)
        {
            uint returnValue = Convert.ToUInt32(result["ReturnValue"]);
            if (returnValue > 1)
            {
                throw new InvalidOperationException(method + " returned " + returnValue);
            }
        }

        /// <summary>
        /// The local address this machine uses to reach <paramref name="remoteAddress"/>. Nothing is
        /// sent: a UDP socket is only connected so the system picks the route.
        /// </summary>
        public static IPAddress GetIpAddressLocalEndPoint(IPAddress remoteAddress)
        {
            using (var socket = new Socket(remoteAddress.AddressFamily, SocketType.Dgram, ProtocolType.Udp))
            {
                socket.Connect(remoteAddress, 9);
                return ((IPEndPoint)socket.LocalEndPoint).Address;
            }
        }

        /// <summary>
        /// Adds an inbound rule to the Windows firewall that allows <paramref name="applicationPath"/>
        /// (on <paramref name="localPorts"/> when given) in all profiles. A rule of the same name is
        /// replaced. Throws where the Windows firewall cannot be reached.
        /// </summary>
        public static void AddIncomingFirewallRule(string name, string description, ProtocolType protocol,
            string applicationPath, string localPorts, string grouping)
        {
            Type policyType = Type.GetTypeFromProgID("HNetCfg.FwPolicy2", true);
            Type ruleType = Type.GetTypeFromProgID("HNetCfg.FWRule", true);
            dynamic policy = Activator.CreateInstance(policyType);
            dynamic rule = Activator.CreateInstance(ruleType);
            rule.Name = name;
            rule.Description = description;
            rule.ApplicationName = applicationPath;
            rule.Protocol = (int)protocol;
            if (!string.IsNullOrEmpty(localPorts))
            {
                rule.LocalPorts = localPorts;
            }
            if (!string.IsNullOrEmpty(grouping))
            {
                rule.Grouping = grouping;
            }
            rule.Direction = 1;         // NET_FW_RULE_DIR_IN
            rule.Action = 1;            // NET_FW_ACTION_ALLOW
            rule.Profiles = 0x7FFFFFFF; // NET_FW_PROFILE2_ALL
            rule.Enabled = true;
            policy.Rules.Remove(name);
            policy.Rules.Add(rule);
        }
    }
}
