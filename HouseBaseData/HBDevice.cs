/*
 * Wraps one device folder of the HouseBase tree and exposes its stored settings as typed
 * properties. Static finders look up the node for a HouseBaseType, wrap each of its subnodes as an
 * HBDevice, and concatenate the results per category. Properties read and write named values
 * through the base node's ReadText/WriteText helpers, with fixed defaults where a value is
 * missing. The zero-config methods reconcile the stored hardware address, MAC, IP and identifier
 * through HBNetworkDevice lookups. Logging goes to an injected ILog or falls back to the base
 * class's event log.
 */
using HouseBaseData.Actors;
using HouseBaseData.Controls.Groups;
using HouseBaseData.Enum;
using HouseBaseData.Helper.Extensions;
using HouseBaseData.Log;
using HouseBaseData.Network;
using HouseBaseData.Sensors;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.NetworkInformation;

namespace HouseBaseData
{
    public class HBDevice : HBNode, ILog
    {
        /// <summary>
        /// Only Ethernet triggers work in AdaptZeroConfig; Unknown is accepted and leaves the
        /// device unchanged.
        /// </summary>
        public enum ZeroConfigCommunicationType
        {
            Ethernet,
            Unknown
        }

        /// <summary>
        /// Optional log target set by SetLogger; while it is null, LogAction writes to the event
        /// log instead.
        /// </summary>
        private ILog _logger = null;

        /// <summary>
        /// Both constructors defer entirely to HBNode and set no state of their own, so _logger
        /// starts as null.
        /// </summary>
        public HBDevice(String houseBasePath)
            : base(houseBasePath)
        {
        }

        public HBDevice(HBNode node)
            : base(node)
        {
        }



        #region statics

        /// <summary>
        /// Overloads without a root argument use HBNode.HouseBaseRoot at the time of the call.
        /// </summary>
        public static List<HBDevice> FindByHouseBaseType(HouseBaseType type)
        {
            return FindByHouseBaseType(type, HBNode.HouseBaseRoot);
        }


        public static List<HBDevice> FindByHouseBaseType(HouseBaseType type, String hbRoot)
        {
            // Each subnode of the type node becomes a new HBDevice built from its path; the result
            // is a fresh list, which is empty when the type node has no subnodes.
            return GetNode(type, hbRoot).SubNodes.Select(hbNode => new HBDevice(hbNode.HouseBasePath)).ToList();
        }

        public static List<HBDevice> FindByHouseBaseTypes(List<HouseBaseType> types)
        {
            return FindByHouseBaseTypes(types, HBNode.HouseBaseRoot);
        }


        public static List<HBDevice> FindByHouseBaseTypes(List<HouseBaseType> types, String hbRoot)
        {
            // Results are appended in the order of the types list, so a type listed twice yields
            // its devices twice.
            var retValues = new List<HBDevice>();
            foreach (var type in types)
            {
                retValues.AddRange(FindByHouseBaseType(type, hbRoot));
            }
            return retValues;
        }


        public static List<HBDevice> FindAllActors()
        {
            return FindAllActors(HBNode.HouseBaseRoot);
        }


        public static List<HBDevice> FindAllActors(String hbRoot)
        {
            // Nine actor types are appended in this fixed order.
            var retValue = new List<HBDevice>();
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Dimmer, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Director, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Indicator, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.MediaConsumer, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.MediaTube, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.RcuSender, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Relais, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Shutter, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Whiteware, hbRoot));
            return retValue;
        }



        public static List<HBDevice> FindAllSensors()
        {
            return FindAllSensors(HBNode.HouseBaseRoot);
        }


        public static List<HBDevice> FindAllSensors(String hbRoot)
        {
            // Ten sensor types, Item included, are appended in this fixed order.
            var retValue = new List<HBDevice>();

            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Alarm, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Camera, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Detector, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.IaDisplay, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Meteo, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Meter, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Rcu, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Reader, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Switch, hbRoot));
            retValue.AddRange(FindByHouseBaseType(HouseBaseType.Item, hbRoot));
            return retValue;
        }


        public static List<HBDevice> FindAll()
        {
            return FindAll(HBNode.HouseBaseRoot);
        }


        public static List<HBDevice> FindAll(String hbRoot)
        {
            // Sensors come first, then actors; the two type lists share no type.
            var retValue = new List<HBDevice>();
            retValue.AddRange(FindAllSensors(hbRoot));
            retValue.AddRange(FindAllActors(hbRoot));
            return retValue;
        }


        #endregion statics


        public bool IsLocalFunctionSupported
        {
            // Booleans are written with bool.ToString, i.e. "True" or "False", and a missing value
            // reads as false.
            get { return ReadBooleanText("IsLocalFunctionSupported", false); }
            set { WriteText("IsLocalFunctionSupported", value.ToString()); }
        }

        public string Description
        {
            get { return ReadText("Description"); }
            set { WriteText("Description", value); }
        }

        public String Interface
        {
            get { return ReadText("Interface"); }
            set { WriteText("Interface", value); }
        }

        public string PosP
        {
            get { return ReadText("PosP"); }
            set { WriteText("PosP", value); }
        }

        public string PosRoom
        {
            get { return ReadText("PosRoom"); }
            set { WriteText("PosRoom", value); }
        }

        public int PosI
        {
            // 999 is the default passed for a missing position index.
            get { return ReadIntegerText("PosI", 999); }
            set { WriteText("PosI", value.ToString()); }
        }

        public string PosX
        {
            get { return ReadText("PosX"); }
            set { WriteText("PosX", value); }
        }

        public string PosY
        {
            get { return ReadText("PosY"); }
            set { WriteText("PosY", value); }
        }

        public int PosXInt
        {
            get
            {
                // A "px" suffix is removed case-insensitively before parsing, so "120px" gives
                // 120. A missing value falls back to "0". Text that int.TryParse rejects, such as
                // "12.5", also gives 0, because TryParse sets its output to 0 on failure.
                var s = ReadText("PosX", "0");
                if (s.EndsWith("px", StringComparison.InvariantCultureIgnoreCase)) s = s.Substring(0, s.Length - 2);
                int i;
                int.TryParse(s, out i);
                return i;
            }
        }

        public int PosYInt
        {
            get
            {
                // Same parsing as PosXInt, applied to PosY.
                var s = ReadText("PosY", "0");
                if (s.EndsWith("px", StringComparison.InvariantCultureIgnoreCase)) s = s.Substring(0, s.Length - 2);
                int i;
                int.TryParse(s, out i);
                return i;
            }
        }

        public string PosG
        {
            get { return ReadText("PosG"); }
            set { WriteText("PosG", value); }
        }

        public int PosGx
        {
            // -1 is the default passed for a missing grid position; value + String.Empty stores
            // the plain decimal text of the int.
            get { return ReadIntegerText("PosGx", -1); }
            set { WriteText("PosGx", value + String.Empty); }
        }

        public int PosGy
        {
            get { return ReadIntegerText("PosGy", -1); }
            set { WriteText("PosGy", value + String.Empty); }
        }

        public bool Disabled
        {
            get { return ReadBooleanText("Disabled", false); }
            set { WriteText("Disabled", value.ToString()); }
        }

        public bool DontShowInGroups
        {
            get { return ReadBooleanText("DontShowInGroups", false); }
            set { WriteText("DontShowInGroups", value.ToString()); }
        }

        public bool DontShowInAttendSim
        {
            get { return ReadBooleanText("DontShowInAttendSim", false); }
            set { WriteText("DontShowInAttendSim", value.ToString()); }
        }

        public bool DontShowInScenes
        {
            get { return ReadBooleanText("DontShowInScenes", false); }
            set { WriteText("DontShowInScenes", value.ToString()); }
        }

        public bool DontShowOnPda
        {
            get { return ReadBooleanText("DontShowOnPda", false); }
            set { WriteText("DontShowOnPda", value.ToString()); }
        }

        public string RuleLockSmartIcon
        {
            get { return ReadText("Rule_LockSmartIcon"); }
            set { WriteText("Rule_LockSmartIcon", value); }
        }

        public string Type
        {
            get { return ReadText("Type"); }
            set { WriteText("Type", value); }
        }

        public string SmartIconType
        {
            get { return ReadText("SmartIconType"); }
            set { WriteText("SmartIconType", value); }
        }

        public string DeviceAddress
        {
            get { return ReadText("DeviceAddress"); }
            set { WriteText("DeviceAddress", value); }
        }

        public string Address
        {
            get { return ReadText("Address"); }
            set { WriteText("Address", value); }
        }

        public String AddressChannel
        {
            get { return ReadText("Address_Channel"); }
            set { WriteText("Address_Channel", value); }
        }

        public string Channel
        {
            get { return ReadText("Channel"); }
            set { WriteText("Channel", value); }
        }

        public bool HasDeviceAddress
        {
            get { return ExistsText("DeviceAddress"); }
        }

        public DateTime ActTime
        {
            // Both directions use the same pattern as GlobalParameters.DefaultDateTimeFormat, so
            // the stored text round-trips to the second. DateTime.MinValue is the default passed
            // for a missing value.
            get { return ReadDateTimeText("ActTime", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
            set { WriteText("ActTime", value.ToString("dd.MM.yyyy HH:mm:ss")); }
        }


        /// <summary>
        /// Hides HBNode.GetNode with the same parameters and rewraps the returned node by its path,
        /// so the finders above get an HBDevice whose SubNodes they enumerate.
        /// </summary>
        public static new HBDevice GetNode(HouseBaseType houseBaseType,
                                           String houseBaseRoot)
        {
            var node = HBNode.GetNode(houseBaseType, houseBaseRoot);
            var retValue = new HBDevice(node.HouseBasePath);
            return retValue;
        }

        public HBDevice GetSubNode(String folder)
        {
            // Only builds the path; no existence check is made here.
            return new HBDevice(System.IO.Path.Combine(HouseBasePath, folder));
        }

        public List<String> InGroups
        {
            get
            {
                var result = new List<String>();
                // Returns null rather than an empty list when nothing is stored, so callers such
                // as IsInGroup must check for null.
                if (String.IsNullOrEmpty(ReadText("InGroups"))) return null;
                // ReadText is called a second time to split the text. Empty segments from a
                // trailing ';' are dropped, and repeated names are kept once by case-sensitive
                // Contains: "Living;Kitchen;Living;" gives [Living, Kitchen], while "A;a" keeps
                // both.
                var groups = ReadText("InGroups").Split(new[] {';'}, StringSplitOptions.RemoveEmptyEntries);
                foreach (var group in groups)
                {
                    if (!result.Contains(group)) result.Add(group);
                }
                return result;
            }
            set
            {
                // Each name gets a trailing ';', so [A, B] is stored as "A;B;" and an empty list
                // as an empty string. The value must not be null, since foreach over null throws.
                var values = String.Empty;
                foreach (var group in value)
                {
                    values += group + ";";
                }
                WriteText("InGroups", values);
            }
        }


        public bool IsInGroup(String groupName)
        {
            // InGroups is evaluated twice, and each evaluation reads the stored text; the
            // comparison ignores case under the current culture.
            if (InGroups == null) return false;
            return InGroups.Any(o => o.Equals(groupName, StringComparison.CurrentCultureIgnoreCase));
        }


        public List<GroupEntry> GroupEntries
        {
            // Reads the same stored InGroups text as InGroups, but returns an empty list when
            // nothing is stored, keeps duplicates, and tags every entry with this device's
            // HouseBaseType.
            get
            {
                var result = new List<GroupEntry>();
                var groupText = ReadText("InGroups");
                if (!string.IsNullOrEmpty(groupText))
                {
                    var groups = groupText.Split(new[] {';'}, StringSplitOptions.RemoveEmptyEntries);
                    foreach (var group in groups)
                    {
                        result.Add(new GroupEntry(group, HouseBaseType));
                    }
                }
                return result;
            }
            set
            {
                var values = string.Empty;
                // Only each entry's Name is stored, in the same ';'-terminated form as the
                // InGroups setter; the HouseBaseType of the entries is not saved.
                foreach (var groupEntry in value) values += groupEntry.Name + ";";
                WriteText("InGroups", values);
            }
        }



        #region zero config / communication

        public static bool HasDevice(String zeroConfigIdentifier)
        {
            // True when either the actor side or the sensor side reports the identifier; the
            // sensor check runs only if the actor check is false.
            return HBActor.HasDevice(zeroConfigIdentifier) ||
                   HBSensor.HasDevice(zeroConfigIdentifier);
        }
        public bool ZeroConfigAutoCreated
        {
            get { return ReadBooleanText("ZeroConfigAutoCreated", false); }
            set { WriteText("ZeroConfigAutoCreated", value.ToString()); }
        }

        public string ZeroConfigIdentifier
        {
            get { return ReadText("ZeroConfigIdentifier"); }
            set
            {
                WriteText("ZeroConfigIdentifier", value);
            }
        }

        public string CreateZeroConfigIdentifier()
        {
            // Joins the stored hardware address and Type with an underscore, e.g. "X1" and
            // "Relais" give "X1_Relais". The result is written, and the returned value is the one
            // read back.
            ZeroConfigIdentifier = ZeroConfigHardwareAddress + "_" + Type;
            return ZeroConfigIdentifier;
        }

        public string ZeroConfigHardwareAddress
        {
            get { return ReadText("ZeroConfigHardwareAddress"); }
            set { WriteText("ZeroConfigHardwareAddress", value); }
        }



        /// <summary>
        /// gets/sets a value indication wether the ths device is communicating over IP and the IP adress should be updated automatically
        /// </summary>
        public bool AddressIPAutoUpdate
        {
            get
            {
                return ReadBooleanText("Address_IPAutoUpdate", false);
            }
            set
            {
                WriteText("Address_IPAutoUpdate", value.ToString());
            }
        }
        /// <summary>
        /// gets/sets the IP address of this device
        /// </summary>
        public string AddressIP
        {
            get
            {
                return ReadText("Address_IP");
            }
            set
            {
                WriteText("Address_IP", value);
            }
        }
        /// <summary>
        /// gets/sets the hardware/MAC address of this device
        /// </summary>
        public string AddressMAC
        {
            get
            {
                String cleanMac;
                // Returns the standardized MAC only when the stored text passes the check;
                // anything else reads as an empty string.
                if (PhysicalAddressExtended.CheckAndStandardizeMac(ReadText("Address_MAC"), out cleanMac))
                    return cleanMac;
                return "";
            }
            set
            {
                String cleanMac;
                // The check result is ignored and whatever cleaned form it outputs is written, so
                // a failed check still overwrites the stored value.
                PhysicalAddressExtended.CheckAndStandardizeMac(value, out cleanMac);
                WriteText("Address_MAC", cleanMac);
            }
        }




        public bool AdaptZeroConfig(ZeroConfigCommunicationType device)
        {
            // Only Ethernet has an adaptation step; any other type returns true without changes.
            switch (device)
            {
                case ZeroConfigCommunicationType.Ethernet:
                    return AdaptZeroConfigEthernet();
            }
            return true;
        }

        private bool AdaptZeroConfigEthernet()
        {
            // An auto-created device must have a MAC as its hardware address, otherwise an
            // exception is thrown. The IP is refreshed when the network lookup finds one, and IP
            // auto-update is switched on.
            if (ZeroConfigAutoCreated)
            {
                PhysicalAddress mac;
                if (PhysicalAddressExtended.CheckAndStandardizeMac(ZeroConfigHardwareAddress, out mac))
                {
                    // The lookup is made twice: once to test for null and once to read the
                    // address.
                    if (HBNetworkDevice.GetActualIpV4PerMac(mac) != null)
                        AddressIP = HBNetworkDevice.GetActualIpV4PerMac(mac).ToString();
                    AddressIPAutoUpdate = true;
                }
                else
                {
                    throw new Exception("[error]  die ZeroConfigHardwareAddress ist keine MAC Addresse: " +
                                        ZeroConfigHardwareAddress);
                }
            }
            else
            {
                // For devices that were not auto-created, the flag is written explicitly as false.
                // Identifier work happens only when no identifier is stored yet, so an existing
                // identifier is kept as it is.
                ZeroConfigAutoCreated = false;
                if (String.IsNullOrEmpty(ZeroConfigIdentifier))
                {
                    PhysicalAddress mac;
                    // With a MAC as the hardware address, the identifier is built from it and the
                    // IP is refreshed if the MAC resolves. Otherwise the MAC is looked up from the
                    // current IP, stored as the hardware address, and used for the identifier.
                    if (PhysicalAddressExtended.CheckAndStandardizeMac(ZeroConfigHardwareAddress, out mac))
                    {
                        CreateZeroConfigIdentifier();
                        if (HBNetworkDevice.GetActualIpV4PerMac(mac) != null)
                            AddressIP = HBNetworkDevice.GetActualIpV4PerMac(mac).ToString();
                    }
                    else
                    {
                        PhysicalAddress mightBeMac = HBNetworkDevice.GetMacPerIP(AddressIP);
                        if (mightBeMac != null)
                        {
                            ZeroConfigHardwareAddress = mightBeMac.ToString();
                            CreateZeroConfigIdentifier();
                        }
                        else
                        {
                            // If there is neither a usable hardware address nor a MAC behind the
                            // IP, false is returned before AddressMAC is touched.
                            return false;
                        }
                    }
                }
            }

            // On every path that reaches here, the hardware address is copied into AddressMAC,
            // whose setter standardizes it.
            AddressMAC = ZeroConfigHardwareAddress;
            return true;
        }



        /// <returns>returns whether this devices address information is usable, updating the ip or mac address information where needed</returns>
        public bool CheckEthernetCommunicationAddress()
        {
            // Starts false, and each branch sets the outcome. Devices without IP auto-update are
            // accepted as they are.
            bool retVal = false;

            if (AddressIPAutoUpdate)
            {
                // With a valid stored MAC, the IP is refreshed only when the network device for
                // that MAC is known, reachable and has an IPv4 address. Otherwise the result is
                // false and the old IP stays.
                if (PhysicalAddressExtended.MacIsValid(AddressMAC))
                {
                    HBNetworkDevice networkDevice = HBNetworkDevice.GetHbNetworkDevicePerMac(AddressMAC);
                    if (networkDevice != null && networkDevice.Reachable && networkDevice.GetActualIpV4() != null)
                    {
                        AddressIP = networkDevice.GetActualIpV4().ToString();
                        retVal = true;
                    }
                    else
                    {
                        retVal = false;
                    }
                }
                else
                {
                    // Without a valid MAC, the MAC is looked up from the current IP and stored
                    // even if no known device follows; reachability is not checked on this path.
                    var mac = HBNetworkDevice.GetMacPerIP(AddressIP);
                    if (mac != null)
                    {
                        HBNetworkDevice knownDevice = HBNetworkDevice.GetHbNetworkDevicePerMac(mac);
                        AddressMAC = mac.ToString();

                        // GetHbNetworkDevicePerMac may return null. Then the IP stays as it is
                        // and the call reports failure.
                        if (knownDevice != null && knownDevice.GetActualIpV4() != null)
                        {
                            AddressIP = knownDevice.GetActualIpV4().ToString();
                            retVal = true;
                        }
                    }
                    else
                    {
                        // With no MAC behind the IP, IP auto-update is switched off, so later
                        // calls take the branch that returns true at once.
                        AddressIPAutoUpdate = false;
                        retVal = false;
                    }
                }
            }
            else
            {
                retVal = true;
            }
            return retVal;
        }

        #endregion zero config / communication


        #region Firmware

        public string FirmwareVersion
        {
            get { return ReadText("FirmwareVersion"); }
            set { WriteText("FirmwareVersion", value); }
        }

        public string FirmwareVersionNewest
        {
            get { return ReadText("FirmwareVersionNewest"); }
            set { WriteText("FirmwareVersionNewest", value); }
        }

        public bool HasNewerFirmwareVersion
        {
            get
            {
                // A missing current or newest version means no update is reported; otherwise both
                // texts are converted by VersionHelper and compared as values.
                if (String.IsNullOrEmpty(FirmwareVersionNewest) || String.IsNullOrEmpty(FirmwareVersion)) return false;
                return Helper.VersionHelper.ConvertToComparableVersion(FirmwareVersionNewest) > Helper.VersionHelper.ConvertToComparableVersion(FirmwareVersion);
            }
        }


        public bool FirmwareStartUpdate
        {
            get { return ReadBooleanText("FirmwareStartUpdate", false); }
            // The firmware flags are written through WriteBooleanText, unlike the other booleans
            // in this class, which use value.ToString.
            set { WriteBooleanText("FirmwareStartUpdate", value); }
        }

        public bool FirmwareCancelUpdate
        {
            get { return ReadBooleanText("FirmwareCancelUpdate", false); }
            set { WriteBooleanText("FirmwareCancelUpdate", value); }
        }

        public float FirmwareUpdateProgress
        {
            // -1 is the default passed when no progress is stored; the setter writes the float's
            // default string form.
            get { return ReadFloatText("FirmwareUpdateProgress", -1); }
            set { WriteText("FirmwareUpdateProgress", value + String.Empty); }
        }

        public DateTime FirmwareUpdateProgressLastChange
        {
            get
            {
                // Returns the local last write time of the FirmwareUpdateProgress.txt file in the
                // device folder, or DateTime.MinValue when no progress value exists.
                if (ExistsText("FirmwareUpdateProgress")) return System.IO.File.GetLastWriteTime(System.IO.Path.Combine(HouseBasePath, "FirmwareUpdateProgress.txt"));
                else return DateTime.MinValue;
            }
        }

        public bool FirmwareAutomaticUpdate
        {
            get { return ReadBooleanText("FirmwareAutomaticUpdate", false); }
            set { WriteBooleanText("FirmwareAutomaticUpdate", value); }
        }

        #endregion Firmware


        public string ReplacementCode
        {
            get { return ReadText("ReplacementCode"); }
            set { WriteText("ReplacementCode", value); }
        }


        #region log

        public void SetLogger(ILog logger)
        {
            // Passing null restores the event-log fallback in LogAction.
            _logger = logger;
        }

        public void LogAction(string logText)
        {
            // Each call goes to exactly one target: the injected logger if one is set, otherwise
            // the base class's WriteEventLog.
            if (_logger != null)
                _logger.LogAction(logText);
            else
                WriteEventLog(logText);
        }

        #endregion log
    }
}
