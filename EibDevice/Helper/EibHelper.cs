/*
 * Static helpers for house base devices. They split a device address into manufacturer, product
 * and device parts, match a device to an interface and device address, and collect the values of a
 * type's public static fields across its base types.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using HouseBaseData;

namespace EibDevice.Helper
{
    public class EibHelper
    {
        public static bool IsCloud { get; set; } = false;

        public static ManufacturerAndDeviceInfo GetManufacturerAndDeviceInfo(string deviceAddress)
        {
            ManufacturerAndDeviceInfo info = new ManufacturerAndDeviceInfo();

            // The split makes at most three parts, so the last part keeps any further underscores:
            // "A_B_C_D" gives A, B and "C_D". Fewer than three parts leaves Valid false and the
            // ids null.
            var split = deviceAddress.Split("_".ToCharArray(), 3);
            if (split.Length == 3)
            {
                info.ManufacturerId = split[0];
                info.ProductId = split[1];
                info.DeviceId = split[2];
                info.Valid = true;
            }

            return info;
        }

        public static bool CheckInterfaceAndDeviceAddress(string interfaceName, string deviceAddress, HBDevice device)
        {
            // A device whose Interface equals this fixed name is rewritten to interfaceName first,
            // so it then matches; this changes the device object passed in.
            if (string.Equals(device.Interface, "Cloud_TalriLin", StringComparison.CurrentCultureIgnoreCase))
            {
                device.Interface = interfaceName;
            }

            if (!string.Equals(device.Interface, interfaceName, StringComparison.CurrentCultureIgnoreCase))
                return false;

            // A blank deviceAddress matches a device with any device address.
            return string.IsNullOrWhiteSpace(deviceAddress) || string.Equals(device.DeviceAddress, deviceAddress, StringComparison.CurrentCultureIgnoreCase);
        }


        public static HashSet<string> GetAllFieldsFromClass(object o, HashSet<string> l = null)
        {
            var ll = new HashSet<string>();
            if (l != null)
            {
                ll = l;
            }

            // Ends the recursion, since the base type of object is null.
            if (o == null)
                return ll;

            // The comparison uses the runtime type of o, so it matches when o is an instance of
            // PriorityFilesEmptyClass.
            if (string.Equals(o.GetType().Name, typeof(PriorityFilesEmptyClass).Name))
                return ll;

            Type fType = o is Type type ? type : o.GetType();

            // Without FlattenHierarchy only the statics declared on this exact type are returned,
            // which is why the method walks up BaseType. Constants are returned as static fields
            // too. Values are stored through ToString, so duplicates collapse, and a null field
            // value throws.
            var fields = fType.GetFields(BindingFlags.Static | BindingFlags.Public);

            foreach (var fieldInfo in fields)
            {
                ll.Add(fieldInfo.GetValue(null).ToString());
            }

            if (o is Type type1)
            {
                GetAllFieldsFromClass(type1.BaseType, ll);
            }
            else
            {
                GetAllFieldsFromClass(o.GetType().BaseType, ll);
            }

            return ll;
        }

        public class ManufacturerAndDeviceInfo
        {
            public bool Valid { get; set; }
            public string ManufacturerId { get; set; }
            public string ProductId { get; set; }
            public string DeviceId { get; set; }
        }

        public class PriorityFilesEmptyClass
        {
        }
    }
}
