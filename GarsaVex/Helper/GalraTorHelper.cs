/*
 * Provides device-matching helpers, a cache lookup and a reflection helper. Both matchers accept a
 * device when its interface matches ignoring case and the wanted address is blank or equal. The
 * cached matcher also fills its own blank Interface and DeviceAddress from the device.
 * GetCacheByEntryName always returns a non-null MemoryCloudDevice. GetAllFieldsFromClass collects
 * the string values of public static fields up a type hierarchy.
 */
using HouseBaseData;
using HouseBaseData.Enum;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;

namespace GarsaVex.Helper
{
    public class GalraTorHelper
    {
        public class MemoryCloudDevice
        {
            public string DeviceAddress { get; set; }
            public HouseBaseType Type { get; set; }
            public string Subtype { get; set; }
            public string Interface { get; set; }
            public string HouseBaseGuid { get; set; }
            protected Hashtable ListOfFileChanges = new Hashtable();
            /// <summary>
            /// Interface is filled from the device before the check, but DeviceAddress is filled
            /// only after the interface has matched. The address test uses ==, so unlike
            /// CheckInterfaceAndDeviceAddress it is case-sensitive.
            /// </summary>
            public bool LoadCheckInterfaceAndDeviceAddress(List<string> interfaces, string deviceAddress, HBDevice device)
            {
                if (string.IsNullOrWhiteSpace(Interface))
                    Interface = device.Interface;
                var res = interfaces.Any(o => o.Equals(Interface, System.StringComparison.CurrentCultureIgnoreCase));
                if (!res)
                    return false;
                if (string.IsNullOrWhiteSpace(DeviceAddress))
                    DeviceAddress = device.DeviceAddress;
                return string.IsNullOrWhiteSpace(deviceAddress) || deviceAddress == DeviceAddress;
            }
        }

        public static bool IsCloud { get; set; }
        public static bool CheckInterfaceAndDeviceAddress(string interfaceName, string deviceAddress, HBDevice device)
        {
            if (!string.Equals(device.Interface, interfaceName, System.StringComparison.CurrentCultureIgnoreCase))
                return false;
            return string.IsNullOrWhiteSpace(deviceAddress) || string.Equals(device.DeviceAddress, deviceAddress, System.StringComparison.CurrentCultureIgnoreCase);
        }

        public static MemoryCloudDevice GetCacheByEntryName(string entryName, Hashtable cachedList)
        {
            // A null table, a missing key or a stored null all give a fresh, empty object; a
            // stored value of another type makes the cast throw.
            var sChacheObject = new MemoryCloudDevice();
            if (cachedList != null && cachedList.ContainsKey(entryName))
                sChacheObject = (MemoryCloudDevice)cachedList[entryName];
            if (sChacheObject == null)
                sChacheObject = new MemoryCloudDevice();
            return sChacheObject;
        }

        public class PriorityFilesEmptyClass { }

        public static HashSet<string> GetAllFieldsFromClass(object o, HashSet<string> l = null)
        {
            var fields = new HashSet<string>();
            if (l != null)
            {
                fields = l;
            }

            // The name test stops only on an instance of PriorityFilesEmptyClass. For a Type
            // argument, GetType() returns the runtime type class, so passing
            // typeof(PriorityFilesEmptyClass) does not stop the walk here.
            if (o == null || o.GetType().Name == typeof(PriorityFilesEmptyClass).Name)
                return fields;

            System.Type type;
            var t = o as System.Type;

            if (t != null)
            {
                type = t;
            }
            else
            {
                type = o.GetType();
            }

            // Without FlattenHierarchy this returns only the public static fields declared on this
            // type, constants included; inherited ones are reached by the recursion below.
            foreach (var info in type.GetFields(BindingFlags.Static | BindingFlags.Public))
            {
                fields.Add(info.GetValue(null).ToString());
            }

            var t2 = o as System.Type;
            if (t2 != null)
            {
                // Each call moves one level up the hierarchy. The walk ends when it reaches
                // object, whose BaseType is null, and the shared set merges duplicate values.
                GetAllFieldsFromClass(t2.BaseType, fields);
            }
            else
            {
                GetAllFieldsFromClass(o.GetType().BaseType, fields);
            }
            return fields;
        }
    }
}
