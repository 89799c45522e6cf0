using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Text;

namespace InterfacesAndClasses2
{
    /// <summary>
    /// A USB HID device, e.g. a KNX USB interface.
    /// </summary>
    public class USBDevice
    {
        public USBDevice(string symbolicLink, string description)
        {
            SymbolicLink = symbolicLink;
            Description = description;
        }

        /// <summary>
        /// The device path Windows opens the device by (\\?\hid#vid_...).
        /// </summary>
        public string SymbolicLink { get; }

        public string Description { get; }

        public override string ToString()
        {
            return Description;
        }
    }

    /// <summary>
    /// Lists the USB HID devices Windows knows (SetupAPI). Elsewhere there are none.
    /// </summary>
    public static class USBDevicesHelper
    {
        private static readonly Guid HidInterfaceClass = new Guid("4D1E55B2-F16F-11CF-88CB-001111000030");
        private const int DIGCF_PRESENT = 0x02;
        private const int DIGCF_DEVICEINTERFACE = 0x10;
        private const int SPDRP_DEVICEDESC = 0x00;
        private const int SPDRP_FRIENDLYNAME = 0x0C;

        /// <summary>
        /// The devices plugged in now.
        /// </summary>
        public static List<USBDevice> GetConnectedDevices()
        {
            return GetDevices(DIGCF_DEVICEINTERFACE | DIGCF_PRESENT);
        }

        /// <summary>
        /// Every device that was ever installed, plugged in or not.
        /// </summary>
        public static List<USBDevice> GetAllDevices()
        {
            return GetDevices(DIGCF_DEVICEINTERFACE);
        }

        private static List<USBDevice> GetDevices(int flags)
        {
            var result = new List<USBDevice>();
            if (Environment.OSVersion.Platform != PlatformID.Win32NT)
            {
                return result;
            }
            Guid interfaceClass = HidInterfaceClass;
            IntPtr deviceSet = SetupDiGetClassDevs(ref interfaceClass, null, IntPtr.Zero, flags);
            if (deviceSet == new IntPtr(-1))
            {
                return result;
            }
            try
            {
                var interfaceData = new SP_DEVICE_INTERFACE_DATA { cbSize = Marshal.SizeOf(typeof(SP_DEVICE_INTERFACE_DATA)) };
                for (int index = 0; SetupDiEnumDeviceInterfaces(deviceSet, IntPtr.Zero, ref interfaceClass, index, ref interfaceData); index++)
                {
                    var deviceData = new SP_DEVINFO_DATA { cbSize = Marshal.SizeOf(typeof(SP_DEVINFO_DATA)) };
                    int size;
                    SetupDiGetDeviceInterfaceDetail(deviceSet, ref interfaceData, IntPtr.Zero, 0, out size, ref deviceData);
                    IntPtr detail = Marshal.AllocHGlobal(size);
                    try
                    {
                        // cbSize of SP_DEVICE_INTERFACE_DETAIL_DATA_W: 8 in a 64-bit process, 6 in a 32-bit one.
                        Marshal.WriteInt32(detail, IntPtr.Size == 8 ? 8 : 6);
                        if (!SetupDiGetDeviceInterfaceDetail(deviceSet, ref interfaceData, detail, size, out size, ref deviceData))
                        {
                            continue;
                        }
                        string path = Marshal.PtrToStringUni(detail + 4);
                        if (path.IndexOf("vid_", StringComparison.OrdinalIgnoreCase) < 0)
                        {
                            continue;
                        }
                        string description = GetProperty(deviceSet, ref deviceData, SPDRP_FRIENDLYNAME)
                            ?? GetProperty(deviceSet, ref deviceData, SPDRP_DEVICEDESC)
                            ?? path;
                        result.Add(new USBDevice(path, description));
                    }
                    finally
                    {
                        Marshal.FreeHGlobal(detail);
                    }
                }
            }
            finally
            {
                SetupDiDestroyDeviceInfoList(deviceSet);
            }
            return result;
        }

        private static string GetProperty(IntPtr deviceSet, ref SP_DEVINFO_DATA deviceData, int property)
        {
            var buffer = new StringBuilder(512);
            int type, size;
            return SetupDiGetDeviceRegistryProperty(deviceSet, ref deviceData, property, out type, buffer, buffer.Capacity * 2, out size)
                ? buffer.ToString()
                : null;
        }

        [StructLayout(LayoutKind.Sequential)]
        private struct SP_DEVICE_INTERFACE_DATA
        {
            public int cbSize;
            public Guid InterfaceClassGuid;
            public int Flags;
            public IntPtr Reserved;
        }

        [StructLayout(LayoutKind.Sequential)]
        private struct SP_DEVINFO_DATA
        {
            public int cbSize;
            public Guid ClassGuid;
            public int DevInst;
            public IntPtr Reserved;
        }

        [DllImport("setupapi.dll", CharSet = CharSet.Unicode, SetLastError = true)]
        private static extern IntPtr SetupDiGetClassDevs(ref Guid classGuid, string enumerator, IntPtr parent, int flags);

        [DllImport("setupapi.dll", SetLastError = true)]
        private static extern bool SetupDiEnumDeviceInterfaces(IntPtr deviceSet, IntPtr deviceData, ref Guid interfaceClass, int index, ref SP_DEVICE_INTERFACE_DATA interfaceData);

        [DllImport("setupapi.dll", CharSet = CharSet.Unicode, SetLastError = true)]
        private static extern bool SetupDiGetDeviceInterfaceDetail(IntPtr deviceSet, ref SP_DEVICE_INTERFACE_DATA interfaceData, IntPtr detail, int detailSize, out int requiredSize, ref SP_DEVINFO_DATA deviceData);

        [DllImport("setupapi.dll", CharSet = CharSet.Unicode, SetLastError = true)]
        private static extern bool SetupDiGetDeviceRegistryProperty(IntPtr deviceSet, ref SP_DEVINFO_DATA deviceData, int property, out int propertyType, StringBuilder buffer, int bufferSize, out int requiredSize);

        [DllImport("setupapi.dll", SetLastError = true)]
        private static extern bool SetupDiDestroyDeviceInfoList(IntPtr deviceSet);
    }
}
