/*
 * Helpers for KissNet devices. GetManufacturerAndDeviceInfo parses device addresses of the form
 * manufacturer_product_device, and other helpers match devices by interface, address and channel.
 * CreateKissNetDevice uses the parsed address to try a manufacturer-specific class first and falls
 * back to a class chosen by the device type alone. MemoryCloudDevice, fetched through
 * GetCacheByEntryName, copies interface, address and channel from a device the first time it is
 * checked, and later checks compare against those cached strings. GetAllFieldsFromClass gathers
 * the values of public static fields along a class hierarchy, and the static IsCloud flag decides
 * which interface names GetListOfKissNetInterfaces returns.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using HouseBaseData;
using KissNetDevice.KissNetActorsAndSensorsElements;
using KissNetDevice.KissNetActorsAndSensorsElements.altaVio.Cello;

namespace KissNetDevice.Helper
{
    public class KissNetHelper
    {
        /// <summary>
        /// Result of parsing a device address; when Valid is false the three id strings stay null.
        /// </summary>
        public class ManufacturerAndDeviceInfo
        {
            public bool Valid { get; set; }
            public string ManufacturerId { get; set; }
            public string ProductId { get; set; }
            public string DeviceId { get; set; }
        }
        /// <summary>
        /// Process-wide switch, false by default, that widens the list returned by
        /// GetListOfKissNetInterfaces.
        /// </summary>
        public static bool IsCloud { get; set; } = false;
        /// <summary>
        /// A settable static field, so every caller shares one value, 15 seconds unless reassigned.
        /// </summary>
        public static TimeSpan TimeBeforeProcChangesReset = TimeSpan.FromSeconds(15);

        /// <summary>
        /// Splits on underscore into at most three parts, so any further underscores stay in
        /// DeviceId: "altavio_cello_ab_12" gives "altavio", "cello", "ab_12". "a_b" has two parts
        /// and leaves Valid false, and a null address throws NullReferenceException.
        /// </summary>
        public static ManufacturerAndDeviceInfo GetManufacturerAndDeviceInfo(string deviceAddress)
        {
            var ret = new ManufacturerAndDeviceInfo();

            var splitted = deviceAddress.Split(new[] { '_' }, 3);
            if (splitted.Length == 3)
            {
                ret.ManufacturerId = splitted[0];
                ret.ProductId = splitted[1];
                ret.DeviceId = splitted[2];
                ret.Valid = true;
            }
            
            return ret;
        }

        /// <summary>
        /// The interface must match, ignoring case under the current culture, while a null, empty
        /// or whitespace deviceAddress matches any device address.
        /// </summary>
        public static bool CheckInterfaceAndDeviceAddress(string interfaceName, string deviceAddress, HBDevice device)
        {
            if (!string.Equals(device.Interface, interfaceName, StringComparison.CurrentCultureIgnoreCase))
            {
                return false;
            }
            if (!string.IsNullOrWhiteSpace(deviceAddress) && !string.Equals(device.DeviceAddress, deviceAddress, StringComparison.CurrentCultureIgnoreCase))
            {
                return false;
            }

            return true;
        }
        /// <summary>
        /// Blank address and channel -1 act as wildcards: address "" with channel 3 matches any
        /// device on channel 3, and address "X" with -1 matches every channel of X.
        /// </summary>
        public static bool CheckAddressAndChannel(string address, int channel, IKissNetDevice device)
        {
            if (string.IsNullOrWhiteSpace(address) || string.Equals(address, device.Address, StringComparison.CurrentCultureIgnoreCase))
            {
                if (channel == -1 || channel == device.Channel)
                {
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Returns the stored entry, or a new empty MemoryCloudDevice when the table is null, lacks
        /// the key or holds null for it. The new object is not put into the table, so the caller
        /// must store it to keep what it loads. A stored value of another type throws
        /// InvalidCastException.
        /// </summary>
        public static MemoryCloudDevice GetCacheByEntryName(string entryName, Hashtable cachedList)
        {
            MemoryCloudDevice cache = null;
            if(cachedList != null && cachedList.ContainsKey(entryName))
            {
                cache = (MemoryCloudDevice)cachedList[entryName];
            }
            if(cache == null)
            {
                cache = new MemoryCloudDevice();
            }
            return cache;
        }

        /// <summary>
        /// String snapshot of a device's identity; once a property is filled, later checks use it
        /// instead of rereading the device.
        /// </summary>
        public class MemoryCloudDevice
        {
            public String DeviceAddress { get; set; }
            public String Address { get; set; }
            public String Channel { get; set; }
            public HouseBaseData.Enum.HouseBaseType Type { get; set; }
            public String Subtype { get; set; }
            public string Interface { get; set; }
            public string HouseBaseGuid { get; set; }

            /// <summary>
            /// Interface is taken from the device only while empty, and the comparison calls Equals
            /// on interfaceName, so a null interfaceName throws. DeviceAddress is loaded only after
            /// the interface matched, so a failed interface check leaves it empty. Once set,
            /// neither value follows later changes on the device.
            /// </summary>
            public bool LoadCheckInterfaceAndDeviceAddress(string interfaceName, string deviceAddress, HBDevice device)
            {
                Interface = string.IsNullOrWhiteSpace(Interface) ? device.Interface : Interface;
                if (!interfaceName.Equals(Interface, StringComparison.CurrentCultureIgnoreCase))
                {
                    return false;
                }
                DeviceAddress = string.IsNullOrWhiteSpace(DeviceAddress) ? device.DeviceAddress : DeviceAddress;
                if (!string.IsNullOrWhiteSpace(deviceAddress) && !string.Equals(deviceAddress, DeviceAddress, StringComparison.CurrentCultureIgnoreCase))
                {
                    return false;
                }

                return true;
            }

            /// <summary>
            /// Address is cached only when an address filter is given and Channel only when channel
            /// is not -1, so a wildcard call loads nothing. Channel is kept as text and compared
            /// with channel.ToString(): channel 3 matches "3".
            /// </summary>
            public bool LoadAndCheckAddressAndChannel(string address, int channel, IKissNetDevice device)
            {
                if (!string.IsNullOrWhiteSpace(address))
                {
                    Address = string.IsNullOrWhiteSpace(Address) ? device.Address : Address;
                }
                if (channel != -1)
                {
                    Channel = string.IsNullOrWhiteSpace(Channel) ? device.Channel.ToString() : Channel;
                }

                if (string.IsNullOrWhiteSpace(address) || string.Equals(address, Address, StringComparison.CurrentCultureIgnoreCase))
                {
                    if (channel == -1 || channel.ToString() == Channel)
                    {
                        return true;
                    }
                }
                return false;
            }
        }
        /// <summary>
        /// Tries a manufacturer and product specific class first; any path that breaks out of those
        /// switches falls through to the generic switch below. Manufacturer and product ids compare
        /// case-sensitively, and an invalid or unknown address goes straight to the generic switch.
        /// </summary>
        public static HBDevice CreateKissNetDevice(HBDevice device, string deviceAddress)
        {
            var argStringSplit = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (argStringSplit.Valid)
            {
                // Example: "altavio_cello_7" with type Dimmer returns KissNetCelloDimmer, while
                // the same address with type Camera breaks here and the generic switch returns
                // KissNetCamera.
                switch (argStringSplit.ManufacturerId)
                {
                    case "altavio":
                        switch (argStringSplit.ProductId)
                        {
                            case "cello":

                                switch (device.HouseBaseType)
                                {
                                    case HouseBaseData.Enum.HouseBaseType.Relais:
                                        return new KissNetCelloRelais(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.Dimmer:
                                        return new KissNetCelloDimmer(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.ColorDimmer:
                                        return new KissNetCelloColorDimmer(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.TunableWhiteDimmer:
                                        return new KissNetTunableWhiteDimmer(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.CctDimmer:
                                        return new KissNetCctDimmer(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.Shutter:
                                        return new KissNetCelloShutter(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.Meteo:
                                        return new KissNetCelloMeteo(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.Director:
                                        return new KissNetCelloDirector(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.Detector:
                                        return new KissNetCelloDetector(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.Switch:
                                        return new KissNetCelloSwitch(device.HouseBasePath);
                                    // These types have no cello class and fall through to the
                                    // generic switch; a type not listed in this switch throws.
                                    case HouseBaseData.Enum.HouseBaseType.None:
                                    case HouseBaseData.Enum.HouseBaseType.Heating:
                                    case HouseBaseData.Enum.HouseBaseType.Scene:
                                    case HouseBaseData.Enum.HouseBaseType.Sensor:
                                    case HouseBaseData.Enum.HouseBaseType.Binary:
                                    case HouseBaseData.Enum.HouseBaseType.LightControlCct:
                                    case HouseBaseData.Enum.HouseBaseType.LightControlRgb:
                                    case HouseBaseData.Enum.HouseBaseType.Camera:
                                    case HouseBaseData.Enum.HouseBaseType.LogicLine:
                                    case HouseBaseData.Enum.HouseBaseType.Variable:
                                    case HouseBaseData.Enum.HouseBaseType.uOne:
                                    case HouseBaseData.Enum.HouseBaseType.Pumpe:
                                    case HouseBaseData.Enum.HouseBaseType.Ventil:
                                    case HouseBaseData.Enum.HouseBaseType.Motorventil:
                                    case HouseBaseData.Enum.HouseBaseType.WarmwasserSpeicher:
                                    case HouseBaseData.Enum.HouseBaseType.Neigung:
                                    case HouseBaseData.Enum.HouseBaseType.FacilityMangagementBeacon:
                                    case HouseBaseData.Enum.HouseBaseType.FacilityManagementCrew:
                                    case HouseBaseData.Enum.HouseBaseType.FacilityManagementSitePlanFloor:
                                    case HouseBaseData.Enum.HouseBaseType.FacilityMangamentBeaconGateway:
                                    case HouseBaseData.Enum.HouseBaseType.MediaTube:
                                        break;
                                    default:
                                        throw new ArgumentOutOfRangeException();
                                }
                                break;
                        }
                        break;
                    case "oblerio":
                        switch (argStringSplit.ProductId)
                        {
                            // Only Switch gets a product class here. Types missing from this list,
                            // such as ColorDimmer, CctDimmer, TunableWhiteDimmer or Sensor, reach
                            // default and throw instead of falling through.
                            case "cloud-test":
                                switch (device.HouseBaseType)
                                {
                                    case HouseBaseData.Enum.HouseBaseType.Switch:
                                        return new KissNetCelloSwitch(device.HouseBasePath);
                                    case HouseBaseData.Enum.HouseBaseType.None:
                                    case HouseBaseData.Enum.HouseBaseType.Heating:
                                    case HouseBaseData.Enum.HouseBaseType.Scene:
                                    case HouseBaseData.Enum.HouseBaseType.Relais:
                                    case HouseBaseData.Enum.HouseBaseType.Dimmer:
                                    case HouseBaseData.Enum.HouseBaseType.Shutter:
                                    case HouseBaseData.Enum.HouseBaseType.Meteo:
                                    case HouseBaseData.Enum.HouseBaseType.Director:
                                    case HouseBaseData.Enum.HouseBaseType.Detector:
                                    case HouseBaseData.Enum.HouseBaseType.Binary:
                                    case HouseBaseData.Enum.HouseBaseType.LightControlCct:
                                    case HouseBaseData.Enum.HouseBaseType.LightControlRgb:
                                    case HouseBaseData.Enum.HouseBaseType.Camera:
                                    case HouseBaseData.Enum.HouseBaseType.LogicLine:
                                    case HouseBaseData.Enum.HouseBaseType.Variable:
                                    case HouseBaseData.Enum.HouseBaseType.uOne:
                                    case HouseBaseData.Enum.HouseBaseType.Pumpe:
                                    case HouseBaseData.Enum.HouseBaseType.Ventil:
                                    case HouseBaseData.Enum.HouseBaseType.Motorventil:
                                    case HouseBaseData.Enum.HouseBaseType.WarmwasserSpeicher:
                                    case HouseBaseData.Enum.HouseBaseType.Neigung:
                                    case HouseBaseData.Enum.HouseBaseType.FacilityMangagementBeacon:
                                    case HouseBaseData.Enum.HouseBaseType.FacilityManagementCrew:
                                    case HouseBaseData.Enum.HouseBaseType.FacilityManagementSitePlanFloor:
                                    case HouseBaseData.Enum.HouseBaseType.FacilityMangamentBeaconGateway:
                                    case HouseBaseData.Enum.HouseBaseType.MediaTube:
                                        break;
                                    default:
                                        throw new ArgumentOutOfRangeException();
                                }
                                break;
                        }
                        break;
                }
            }

            // Generic selection by device type alone; listed types without a KissNet class return
            // null, and any other value throws.
            switch (device.HouseBaseType)
            {
                case HouseBaseData.Enum.HouseBaseType.Relais:
                    return new KissNetRelais(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.Dimmer:
                    return new KissNetDimmer(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.Shutter:
                    return new KissNetShutter(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.Meteo:
                    return new KissNetMeteo(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.Director:
                    return new KissNetDirector(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.Detector:
                    return new KissNetDetector(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.Camera:
                    return new KissNetCamera(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.Switch:
                    return new KissNetSwitch(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.MediaTube:
                    return new KissNetMediaTube(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.ColorDimmer:
                    return new KissNetColorDimmer(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.TunableWhiteDimmer:
                    return new KissNetTunableWhiteDimmer(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.CctDimmer:
                    return new KissNetCctDimmer(device.HouseBasePath);
                case HouseBaseData.Enum.HouseBaseType.None:
                case HouseBaseData.Enum.HouseBaseType.Heating:
                case HouseBaseData.Enum.HouseBaseType.Scene:
                case HouseBaseData.Enum.HouseBaseType.Sensor:
                case HouseBaseData.Enum.HouseBaseType.Binary:
                case HouseBaseData.Enum.HouseBaseType.LightControlCct:
                case HouseBaseData.Enum.HouseBaseType.LightControlRgb:
                case HouseBaseData.Enum.HouseBaseType.LogicLine:
                case HouseBaseData.Enum.HouseBaseType.Variable:
                case HouseBaseData.Enum.HouseBaseType.uOne:
                case HouseBaseData.Enum.HouseBaseType.Pumpe:
                case HouseBaseData.Enum.HouseBaseType.Ventil:
                case HouseBaseData.Enum.HouseBaseType.Motorventil:
                case HouseBaseData.Enum.HouseBaseType.WarmwasserSpeicher:
                case HouseBaseData.Enum.HouseBaseType.Neigung:
                case HouseBaseData.Enum.HouseBaseType.FacilityMangagementBeacon:
                case HouseBaseData.Enum.HouseBaseType.FacilityManagementCrew:
                case HouseBaseData.Enum.HouseBaseType.FacilityManagementSitePlanFloor:
                case HouseBaseData.Enum.HouseBaseType.FacilityMangamentBeaconGateway:
                    return null;                    
                default:
                    throw new ArgumentOutOfRangeException("KissNet device not found in CreateKissNetDevice");
            }
        }
        /// <summary>
        /// GetAllFieldsFromClass returns at once, adding nothing, when handed an instance of this
        /// class.
        /// </summary>
        public class PriorityFilesEmptyClass
        {
            /// <summary>
            /// Prefix of the companion file that keeps the value last sent to the device
            /// ("Last" + property name). A property, not a field, so GetAllFieldsFromClass
            /// does not list it as a file to watch.
            /// </summary>
            public static string strLast => "Last";
        };

        /// <summary>
        /// Adds the ToString value of each public static field of the type to one set, then
        /// recurses into the base type with the same set until the base type is null. For example,
        /// A derives from PriorityFilesEmptyClass with static X = "Level", and B derives from A
        /// with static Y = "Temp"; passing a B yields {"Temp", "Level"}. Equal values collapse into
        /// one entry. Passing l fills and returns that same set.
        /// </summary>
        public static HashSet<string> GetAllFieldsFromClass(object o, HashSet<string> l = null)
        {
            var ret = new HashSet<string>();
            if (l!=null)
            {
                ret = l;
            }

     
            if (o==null || o.GetType().Name.Equals(nameof(PriorityFilesEmptyClass)))
            {
                return ret;
            }

            Type type = null;
            // Accepts a Type as well as an instance, which the recursion relies on because it
            // passes BaseType objects.
            if (o is Type)
            {
                type = (Type)o;
            }
            else
            {
                type = o.GetType();
            }

            // Without FlattenHierarchy this returns only statics declared on this type, which is
            // why the base types are walked explicitly.
            foreach (FieldInfo prop in type.GetFields(BindingFlags.Static | BindingFlags.Public))
            {
                // A static field holding null throws NullReferenceException here.
                ret.Add(prop.GetValue(null).ToString());
            }
            if (o is Type)
            {
                GetAllFieldsFromClass(((Type)o).BaseType, ret);
            }
            else
            { 
                GetAllFieldsFromClass(o.GetType().BaseType, ret);
            }

            return ret;
        }

        /// <summary>
        /// Builds a new list on every call, so callers may modify it; cloud mode adds two more
        /// interface names.
        /// </summary>
        public static List<string> GetListOfKissNetInterfaces()
        {
            if (IsCloud)
            {
                return new List<string>() { "Cloud_KissNet", "cloud_talriLin", "cloud_babylon" };
            }
            else
            {
                return new List<string>() { "Cloud_KissNet" };
            }
        }
    }
}
