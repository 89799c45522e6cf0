using System;
using System.IO;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.NetworkInformation;
using HouseBaseData.Helper.Extensions;

namespace HouseBaseData.Network
{
    /// <summary>
    /// Beschreibt ein im Netzwerk bekanntes Gerät.
    /// </summary>
    public class HBNetworkDevice : HBNode
    {
        #region Constructors
        /// <summary>
        /// 
        /// </summary>
        /// <param name="houseBasePath"></param>
        public HBNetworkDevice(string houseBasePath) : base(houseBasePath) { }
        #endregion

        #region Properties
        /// <summary>
        /// Pfad zu den Netzwerk-Mac-Addressen.
        /// </summary>
        public static string NetworkMacPath { get { return Path.Combine(HBNode.HouseBaseRoot, "Network", "Devices", "MAC"); } }

        /// <summary>
        /// Pfad zu den Adressen des Gerätes.
        /// </summary>
        public string AddressesPath { get { return Path.Combine(HouseBasePath, "Addresses"); } }

        /// <summary>
        /// Beschreibung des Gerätes.
        /// </summary>
        public string Description { get { return ReadText("Description", "", false); } set { WriteText("Description", value, false); } }

        /// <summary>
        /// Registry-Wert des Gerätes.
        /// </summary>
        public string Registry { get { return ReadText("Registry", "", false); } set { WriteText("Registry", value, false); } }

        /// <summary>
        /// Datum und Uhrzeit der letzten Online-Meldung als String.
        /// </summary>
        public string LastOnline { get { return ReadText("LastOnline", "", false); } set { WriteText("LastOnline", value, false); } }

        /// <summary>
        /// Datum und Uhrzeit der ersten Online-Meldung als String.
        /// </summary>
        public string FirstOnline { get { return ReadText("FirstOnline", "", false); } set { WriteText("FirstOnline", value, false); } }

        /// <summary>
        /// Zählerwert des Gerätes als String.
        /// </summary>
        public string Counter { get { return ReadText("Counter", "", false); } set { WriteText("Counter", value, false); } }

        /// <summary>
        /// Mac-Adresse des Online-Gerätes.
        /// </summary>
        public string NicMac { get { return ReadText("NicMac", "", false); } set { WriteText("NicMac", value, false); } }

        /// <summary>
        /// Wahr, wenn Gerät online erreichbar ist.
        /// </summary>
        public bool Reachable { get { return ReadBooleanText("Reachable", false); } set { WriteBooleanText("Reachable", value); } }

        /// <summary>
        /// Liste der Subdevices.
        /// </summary>
        public List<SubDevice> SubDevices
        {
            set
            {
                // Each subdevice is stored on its own line in its ToString form,
                // "Type|Interface|Device".
                String text = string.Empty;
                foreach (var subDevice in value)
                    text += subDevice + Environment.NewLine;
                // Drops the trailing newline so the stored text does not end in an empty line.
                text = text.TrimEnd();
                WriteText("SubDevices", text, false);
            }
            get
            {
                var result = new List<SubDevice>();
                string text = ReadText("SubDevices", "", false);
                // Splits on CR and LF separately. RemoveEmptyEntries removes the empty piece
                // between them, so a stored CRLF text never produces empty subdevices.
                foreach (var line in text.Split(Environment.NewLine.ToCharArray(), StringSplitOptions.RemoveEmptyEntries))
                    result.Add(new SubDevice(line));
                return result;
            }
        }
        #endregion

        #region Functions
        /// <summary>
        /// Fügt ein Subdevice hinzu, falls es noch nicht vorhanden ist.
        /// </summary>
        /// <param name="subDevice"></param>
        public void AddSubDevice(SubDevice subDevice)
        {
            // The getter returns a freshly parsed list, so a change must be assigned back to be
            // stored.
            var subDevices = SubDevices;
            // Contains uses SubDevice.Equals, which compares the string forms.
            if (!subDevices.Contains(subDevice))
            {
                subDevices.Add(subDevice);
                SubDevices = subDevices;
            }
        }

        /// <summary>
        /// Entfernt ein vorhandenes Subdevice.
        /// </summary>
        /// <param name="subDevice"></param>
        public void RemoveSubDevice(SubDevice subDevice)
        {
            // Read-modify-write as in AddSubDevice. Nothing is written when the entry is absent.
            var subDevices = SubDevices;
            if (subDevices.Contains(subDevice))
            {
                subDevices.Remove(subDevice);
                SubDevices = subDevices;
            }
        }

        /// <summary>
        /// Entfernt alle Subdevices.
        /// </summary>
        public void ClearSubDevices()
        {
            SubDevices = new List<SubDevice>();
        }

        /// <summary>
        /// Prüft, ob ein passendes Subdevice vorhanden ist.
        /// </summary>
        /// <param name="deviceType"></param>
        /// <param name="interfaceTemplateType"></param>
        /// <param name="deviceTemplateType"></param>
        /// <returns></returns>
        public bool ExistsAsSubDevices(SubDevice.SubDeviceType deviceType, string interfaceTemplateType, string deviceTemplateType)
        {
            foreach (var subDevice in SubDevices)
            {
                // The device type must match exactly. The interface type is compared without
                // regard to case.
                if (subDevice.DeviceType != deviceType || !String.Equals(subDevice.InterfaceTemplateType, interfaceTemplateType, StringComparison.CurrentCultureIgnoreCase)) continue;
                // DeviceTemplateType may list several types separated by ';'. For example, "A;B"
                // matches a query for "b".
                foreach (var templateType in subDevice.DeviceTemplateType.Split(";".ToCharArray()))
                {
                    if (String.Equals(deviceTemplateType, templateType, StringComparison.CurrentCultureIgnoreCase)) return true;
                }
            }
            return false;
        }
        #endregion

        #region Sub Types
        /// <summary>
        /// Name eines Subdevices.
        /// </summary>
        public class SubDevice : IEquatable<SubDevice>
        {
            /// <summary>
            /// Beschreibung bekannter Subdevices.
            /// </summary>
            public enum SubDeviceType
            {
                /// <summary>
                /// Interface (IpHttpServer, Telnet...)
                /// </summary>
                Interface,
                /// <summary>
                /// Sensor
                /// </summary>
                Sensor
            }

            private SubDeviceType _deviceType;
            private string _interfaceTemplateType;
            private string _deviceTemplateType;

            /// <summary>
            /// Subdevice aus der eprom.db laden.
            /// </summary>
            /// <param name="s"></param>
            public SubDevice(string s)
            {
                // Null, empty or fewer than three '|' parts leave the defaults: Interface for the
                // type and null strings.
                if (!string.IsNullOrEmpty(s))
                {
                    var parts = s.Split(new char[] { '|' });
                    if (parts.Length >= 3)
                    {
                        SubDeviceType result;
                        // An unknown type name fails the parse and leaves result at its default,
                        // Interface.
                        System.Enum.TryParse<SubDeviceType>(parts[0].Trim(), out result);
                        DeviceType = result;
                        InterfaceTemplateType = parts[1].Trim();
                        DeviceTemplateType = parts[2].Trim();
                    }
                }
            }

            /// <summary>
            /// Leeres Subdevice anlegen.
            /// </summary>
            /// <param name="deviceType"></param>
            /// <param name="interfaceTemplateType"></param>
            /// <param name="deviceTemplateType"></param>
            public SubDevice(SubDeviceType deviceType, string interfaceTemplateType, string deviceTemplateType)
            {
                _deviceType = deviceType;
                _interfaceTemplateType = interfaceTemplateType;
                _deviceTemplateType = deviceTemplateType;
            }

            /// <summary>
            /// Typ.
            /// </summary>
            public SubDeviceType DeviceType { get { return _deviceType; } set { _deviceType = value; } }

            /// <summary>
            /// Interface-Typ.
            /// </summary>
            public string InterfaceTemplateType { get { return _interfaceTemplateType; } set { _interfaceTemplateType = value; } }

            /// <summary>
            /// Devicetyp.
            /// </summary>
            public string DeviceTemplateType { get { return _deviceTemplateType; } set { _deviceTemplateType = value; } }

            /// <summary>
            /// Subdevice als String.
            /// </summary>
            /// <returns></returns>
            public override string ToString()
            {
                // This is the same "Type|Interface|Device" form the string constructor parses.
                return DeviceType.ToString() + "|" + InterfaceTemplateType + "|" + DeviceTemplateType;
            }

            /// <summary>
            /// Vergleich Objects.
            /// </summary>
            /// <param name="other"></param>
            /// <returns></returns>
            public bool Equals(SubDevice other)
            {
                if (other == null) return false;
                // Equality is based on the string form, so it is case-sensitive, unlike
                // ExistsAsSubDevices.
                return String.Equals(ToString(), other.ToString());
            }
        }
        #endregion

        #region Static Functions
        /// <summary>
        /// Bestimmt das Networkdevice anhand der Mac-Adresse.
        /// </summary>
        /// <param name="mac"></param>
        /// <returns></returns>
        public static HBNetworkDevice GetHbNetworkDevicePerMac(PhysicalAddress mac)
        {
            // PhysicalAddress.ToString gives hex digits without separators, which matches the
            // folder name format.
            return GetHbNetworkDevicePerMac(mac.ToString());
        }

        /// <summary>
        /// Bestimmt das Networkdevice anhand des Namens eines Unterpfad.
        /// </summary>
        /// <returns></returns>
        public static HBNetworkDevice GetHbNetworkDevicePerMac(string mac)
        {
            // Strips ':', '.', ';' and ',' so different spellings map to one folder, e.g.
            // "00:1A:2B" becomes "001A2B". Dashes are kept.
            var path = Path.Combine(NetworkMacPath, mac.Replace(":", "").Replace(".", "").Replace(";", "").Replace(",", ""));
            return new HBNetworkDevice(path);
        }

        /// <summary>
        /// Liefert eine Liste der vorhandenen MACs.
        /// </summary>
        /// <returns></returns>
        public static ICollection<HBNode> GetMacsNode()
        {
            var result = new List<HBNode>();
            // A missing MAC folder yields an empty list rather than an exception.
            if (!Directory.Exists(NetworkMacPath)) return result;
            foreach (var dir in Directory.GetDirectories(NetworkMacPath))
            {
                result.Add(new HBNode(dir));
            }
            return result;
        }

        /// <summary>
        /// Liefert eine Liste der vorhandenen IPs.
        /// </summary>
        /// <returns></returns>
        public ICollection<HBNode> GetAddresses()
        {
            var result = new List<HBNode>();
            // No Addresses folder means no addresses, so the result is an empty list.
            if (!Directory.Exists(AddressesPath)) return result;
            foreach (var dir in Directory.GetDirectories(AddressesPath))
            {
                result.Add(new HBNode(dir));
            }
            return result;
        }

        /// <summary>
        /// Liefert einen Pfad zu der gewünschten IP-Properties.
        /// </summary>
        public HBNode GetAdddress(string address)
        {
            // Builds the node path only. Nothing is created on disk.
            return new HBNode(Path.Combine(AddressesPath, address));
        }

        /// <summary>
        /// Bestimmt die letze benutzte Mac-Adresse anhand der IP-Adresse.
        /// </summary>
        /// <param name="ip"></param>
        /// <returns></returns>
        public static PhysicalAddress GetMacPerIP(IPAddress ip)
        {
            // Bestimmt die MAC mit der letzteten Addresszuordnung.
            foreach (var macNode in GetMacsNode())
            {
                var hbnd = new HBNetworkDevice(macNode.HouseBasePath);
                if (!Directory.Exists(hbnd.AddressesPath)) continue;
                var addressNodes = hbnd.GetAddresses();
                if (addressNodes.Count <= 0) continue;
                foreach (var addressNode in addressNodes)
                {
                    // Address folders are named by the IP text and are compared with
                    // ip.ToString().
                    if (!String.Equals(addressNode.EntryName, ip.ToString(), StringComparison.CurrentCultureIgnoreCase)) continue;
                    PhysicalAddress mac;
                    // Returns the first device in directory order whose folder name holds this IP
                    // and parses as a MAC.
                    if (PhysicalAddressExtended.CheckAndStandardizeMac(hbnd.EntryName, out mac)) return mac;
                }
            }
            // Address not found
            return null;
        }

        /// <summary>
        /// Bestimmt die letze benutzte Mac-Adresse anhand der IP-Adresse.
        /// </summary>
        /// <param name="ip"></param>
        /// <returns></returns>
        public static PhysicalAddress GetMacPerIP(string ip)
        {
            // Only valid IPv4 text is parsed. Anything else returns null.
            if (IPAddressExtended.IpV4IsValid(ip)) return GetMacPerIP(IPAddress.Parse(ip));
            return null;
        }

        /// <summary>
        /// Versucht die letzt aktuelle IP-Address anhand der Properties unter Addresses zu bestimmen.
        /// </summary>
        /// <returns></returns>
        public IPAddress GetActualIpV4()
        {
            IPAddress result = null;
            if (Directory.Exists(AddressesPath))
            {
                ICollection<HBNode> addresses = GetAddresses();
                // Starts at MinValue so that any parsable LastOnline counts as newer.
                DateTime dt = DateTime.MinValue;
                if (addresses.Count > 0)
                {
                    foreach (var add in addresses)
                    {
                        IPAddress ip;
                        // Folders whose names are not IP addresses are skipped.
                        if (!IPAddress.TryParse(add.EntryName, out ip)) continue;
                        // Only IPv4 addresses are considered.
                        if (ip.AddressFamily != System.Net.Sockets.AddressFamily.InterNetwork) continue;

                        // Keeps the address with the latest LastOnline, read in "dd.MM.yyyy
                        // HH:mm:ss" format. On equal times the first address seen wins.
                        if (add.ExistsText("LastOnline") && add.ReadDateTimeText("LastOnline", dt, "dd.MM.yyyy HH:mm:ss") > dt)
                        {
                            dt = add.ReadDateTimeText("LastOnline", dt, "dd.MM.yyyy HH:mm:ss");
                            result = ip;
                        }
                    }
                }
            }
            // Returns null when no IPv4 address has a LastOnline entry.
            return result;
        }

        /// <summary>
        /// Returns the last assigned IPv4 address to a specific mac
        /// </summary>
        /// <param name="mac"></param>
        /// <returns></returns>
        public static IPAddress GetActualIpV4PerMac(PhysicalAddress mac)
        {
            var hbnd = GetHbNetworkDevicePerMac(mac);
            return hbnd.GetActualIpV4();
        }

        /// <summary>
        /// Returns the last assigned IPv4 address to a specific mac - or an empty string
        /// </summary>
        /// <param name="mac"></param>
        /// <returns></returns>
        public static String GetActualIpV4PerMacAsString(PhysicalAddress mac)
        {
            var address = GetActualIpV4PerMac(mac);
            if (address != null)
            {
                return address.ToString();
            }
            // An empty string stands for "no address" instead of null.
            return "";
        }

        /// <summary>
        /// Returns the last assigned IPv4 address to a specific mac - or an empty string
        /// </summary>
        /// <param name="mac"></param>
        /// <returns></returns>
        public static String GetActualIpV4PerMacAsString(string mac)
        {
            var address = GetHbNetworkDevicePerMac(mac).GetActualIpV4();
            if (address != null)
            {
                return address.ToString();
            }
            // Same empty-string rule as the PhysicalAddress overload. The string MAC is normalized
            // by GetHbNetworkDevicePerMac.
            return "";
        }
        #endregion
    }
}
