/*
 * Manages a queue of discovered devices kept as subdirectories of NewDeviceQueuePath, each named
 * interface+deviceId, whose properties are read and written as named entries through the
 * HouseBaseNode base. A device enters through CreateNewDeviceInQueue and may gain parameters and a
 * picture. GetAllNewDevices and HasNewDevices list the queue. InstantiateDevice turns an entry
 * into a control: it finds a template directory through LocateTemplate, builds the instance,
 * copies the parameters and picture over, and removes the queue entry for non-generic devices.
 * IsLocked marks entries that listings skip by default, and every constructor call ensures the
 * queue root exists.
 */
using System;
using System.Collections.Generic;
using System.IO;

using HouseBaseTypeEnum = HouseBaseData.Enum.HouseBaseType;

namespace HouseBaseData.Controls.ZeroConfig
{
    public class HBZeroConfigNewDevice : HouseBaseNode
    {
        /// <summary>
        /// Private, so instances come only from the static factories and listings in this class;
        /// each construction creates the queue root if it is missing.
        /// </summary>
        private HBZeroConfigNewDevice(string houseBasePath) : base(houseBasePath)
        {
            MakeNewDeviceQueueDirectoryIfNotExist();
        }

        /// <summary>
        /// Fixed location under HouseBaseRoot. ExistDeviceInQueue rebuilds the same path from the
        /// same segments, so both must change together.
        /// </summary>
        public static string NewDeviceQueuePath => Path.Combine(HouseBaseNode.HouseBaseRoot, "Controls", "ZeroConfig", "NewDevices");

        private void MakeNewDeviceQueueDirectoryIfNotExist()
        {
            if (!Directory.Exists(NewDeviceQueuePath))
            {
                Directory.CreateDirectory(NewDeviceQueuePath);
            }
        }

        private static bool IsWithinDirectory(string baseDirectory, string path)
        {
            // Appends exactly one separator to the resolved base so that a sibling such as
            // NewDevicesOld can't pass the prefix test. Example: base …/NewDevices with name ../x
            // resolves to …/x, which lacks the prefix …/NewDevices/, so the result is false. An
            // empty name resolves to the base itself, also without the trailing separator, so it
            // fails too. Case is ignored.
            string baseFull = Path.GetFullPath(baseDirectory).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar;
            string fullPath = Path.GetFullPath(path);
            return fullPath.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase);
        }

        private static string GetDeviceDirectoryName(string interfaceName, string deviceId)
        {
            // Example: interface knx and id 12 give knx+12; no character in either part is
            // escaped.
            string directoryName = interfaceName + "+" + deviceId;
            return directoryName;
        }

        public static HBZeroConfigNewDevice GetNewDeviceInQueue(string name)
        {
            // A rooted name makes Path.Combine return it unchanged. The containment check below
            // rejects that, along with any name that climbs out of the queue.
            string path = Path.Combine(NewDeviceQueuePath, name);
            if (!IsWithinDirectory(NewDeviceQueuePath, path))
            {
                throw new ArgumentException("Invalid device name: " + name, "name");
            }

            HBZeroConfigNewDevice device = new HBZeroConfigNewDevice(path);
            return device;
        }

        private static HBZeroConfigNewDevice GetNewDeviceInQueueH(string interfaceName, string deviceId)
        {
            string directoryName = GetDeviceDirectoryName(interfaceName, deviceId);
            HBZeroConfigNewDevice device = GetNewDeviceInQueue(directoryName);
            return device;
        }

        /// <summary>
        /// Create a new device in the new device queue.
        /// </summary>
        /// <param name="interfaceName">name of the interface</param>
        /// <param name="deviceId">management identifier under this interface, uniquely identifing the hardware within the interface</param>
        /// <param name="zeroConfigType">type of device, e.g. "acme.dimmer.duofunction"</param>
        public static HBZeroConfigNewDevice CreateNewDeviceInQueue(string interfaceName, string deviceId, string zeroConfigType)
        {
            // Reuses an existing queue directory for the same interface and id. Entries not set
            // below, such as IsLocked, parameters or the picture, keep their earlier values.
            HBZeroConfigNewDevice newDevice = GetNewDeviceInQueueH(interfaceName, deviceId);
            newDevice.Interface = interfaceName;
            HouseBaseData.Interface.HBInterface hbInterface = HouseBaseData.Interface.HBInterface.Create(interfaceName);
            // The interface must already exist, otherwise DirectoryNotFoundException is thrown.
            if (!hbInterface.Exists())
            {
                throw new DirectoryNotFoundException("Interface : " + interfaceName + " doesn't exist.");
            }

            // Default display text, e.g. knx-12 for interface knx and id 12, joined with a hyphen
            // rather than the + used in the directory name.
            newDevice.DisplayInfo = interfaceName + "-" + deviceId;
            newDevice.ZeroConfigType = zeroConfigType;
            newDevice.DeviceIdString = deviceId;
            return newDevice;
        }

        public static bool ExistDeviceInQueue(string interfaceName, string deviceId)
        {
            string deviceDirectoryName = GetDeviceDirectoryName(interfaceName, deviceId);
            string path = Path.Combine(HouseBaseNode.HouseBaseRoot, "Controls", "ZeroConfig", "NewDevices", deviceDirectoryName);
            // Names that would resolve outside the queue count as absent here instead of throwing,
            // as GetNewDeviceInQueue does.
            if (!IsWithinDirectory(NewDeviceQueuePath, path))
            {
                return false;
            }

            bool exists = Directory.Exists(path);
            return exists;
        }

        /// <summary>
        /// A human description of the backing device.
        /// </summary>
        public String DisplayHeader
        {
            // A missing entry reads as an empty string; every text property below uses the same
            // empty default.
            get { return ReadText("DisplayHeader", ""); }
            set
            {
                WriteText("DisplayHeader", value);
            }
        }

        /// <summary>
        /// A human description of the backing device.
        /// </summary>
        public String DisplayFooter
        {
            get { return ReadText("DisplayFooter", ""); }
            set
            {
                WriteText("DisplayFooter", value);
            }
        }

        /// <summary>
        /// A human description of the backing device.
        /// </summary>
        public String DisplayTitle
        {
            get { return ReadText("DisplayTitle", ""); }
            set
            {
                WriteText("DisplayTitle", value);
            }
        }

        /// <summary>
        /// A human description of the backing device.
        /// </summary>
        public String DisplayInfo
        {
            get { return ReadText("DisplayInfo", ""); }
            set
            {
                WriteText("DisplayInfo", value);
            }
        }

        /// <summary>
        /// The Name of the corresponding Interface.
        /// </summary>
        public String Interface
        {
            get { return ReadText("Interface", ""); }
            set
            {
                WriteText("Interface", value);
            }
        }

        /// <summary>
        /// Indicates whether a potential Client has already been instantiated against this device (2nd phase of 2-phased instantiation thru Control editor)
        /// </summary>
        public bool IsLocked
        {
            // Defaults to false, so an entry without this value counts as available to listings
            // and instantiation.
            get { return ReadBooleanText("IsLocked", false); }
            set
            {
                WriteBooleanText("IsLocked", value);
            }
        }

        /// <summary>
        /// Indicates whether this is a new Client that already exists alike, or if it will need to be populated from predefined Templates (true) or if it refers to an existing Client. 
        /// </summary>
        public bool IsGenericDevice
        {
            // Derived from the entry name, not stored. Only names starting with the literal acme
            // count as generic. InstantiateDevice uses this to decide between locking the entry
            // and deleting it.
            get { return EntryName.StartsWith("acme"); }
        }

        /// <summary>
        /// The type of device onto which some generic new Client will be configured.
        /// </summary>
        public String ZeroConfigType
        {
            get { return ReadText("ZeroConfigType", ""); }
            set
            {
                WriteText("ZeroConfigType", value);
            }
        }

        /// <summary>
        /// The identifier of the device within its interface.
        /// </summary>
        public String DeviceIdString
        {
            // Stored under the entry name DeviceId, not under the property name.
            get { return ReadText("DeviceId", ""); }
            set
            {
                WriteText("DeviceId", value);
            }
           
        }

        public System.Drawing.Image DisplayPicture
        {
            set
            {
                // Write-only. The image always goes to picture.png inside the device directory and
                // replaces any earlier picture; a null value throws.
                value.Save(this.DisplayPictureFullPath);
            }
        }

        /// <summary>
        /// A human description of a picture that is intended to be setup when instantiating a ClientControl based on this new device in the queue.
        /// </summary>
        public string DisplayPictureDesc
        {
            get { return ReadText("DisplayPictureDesc", ""); }
            set
            {
                WriteText("DisplayPictureDesc", value);
            }
        }

        /// <summary>
        /// The full path to the picture that is intended to be setup when instantiating a ClientControl based on this new device in the queue.
        /// </summary>
        public string DisplayPictureFullPath
        {
            // InstantiateDevice copies this file only if it exists.
            get { return Path.Combine(this.HouseBasePath, this.DisplayPictureFileName); }
        }

        public string DisplayPictureFileName
        {
            get { return "picture.png"; }
        }

        /// <summary>
        /// Parameters that are sent to the ClientControl upon instantiation.
        /// </summary>
        public string ParametersPath
        {
            get { return Path.Combine(this.HouseBasePath, "ClientControlInstantiationParameters"); }
        }

        /// <summary>
        /// Clear all Client instantiation parameters that may be used during Control instantiation.
        /// </summary>
        public void ClearParameters()
        {
            // The recursive delete followed by create leaves an empty parameters directory, even
            // when none existed before.
            if (Directory.Exists(this.ParametersPath))
            {
                Directory.Delete(this.ParametersPath, true);
            }

            Directory.CreateDirectory(this.ParametersPath);
        }

        /// <summary>
        /// Set a Client instantiation parameter, that will be sent to the ClientControl upon instantiation.
        /// </summary>
        public void SetParameter(string paramName, string value)
        {
            // Parameter names become entry names inside ParametersPath. InstantiateDevice later
            // copies each file found there into the new control's root, overwriting same-named
            // files.
            HouseBaseNode parametersNode = new HouseBaseNode(this.ParametersPath);
            parametersNode.WriteText(paramName, value);
        }

        /// <summary>
        /// Whether some new device has been dynamically discovered and put on the queue.
        /// </summary>
        public static bool HasNewDevices()
        {
            // Returns false without creating the root, unlike GetAllNewDevices.
            if (!Directory.Exists(NewDeviceQueuePath))
            {
                return false;
            }

            string[] directories = Directory.GetDirectories(NewDeviceQueuePath);
            for (int i = 0; i < directories.Length; i++)
            {
                string directory = directories[i];
                var device = new HBZeroConfigNewDevice(directory);
                string name = Path.GetFileName(directory);
                // Directories whose names start with an underscore are never reported; both
                // listings apply this rule.
                if (name == null || name.StartsWith("_"))
                {
                    continue;
                }

                // An entry counts only when type, id and interface are all non-empty and it is
                // unlocked. The first such entry ends the scan, so directory order doesn't affect
                // the result.
                if (!string.IsNullOrEmpty(device.ZeroConfigType) && !string.IsNullOrEmpty(device.DeviceIdString) && !string.IsNullOrEmpty(device.Interface))
                {
                    if (!device.IsLocked)
                    {
                        return true;
                    }
                }
            }

            return false;
        }

        /// <summary>
        /// Get all devices in the queue
        /// </summary>
        public static IList<HBZeroConfigNewDevice> GetAllNewDevices(string interfaceName, bool includingLocked = false)
        {
            List<HBZeroConfigNewDevice> result = new List<HBZeroConfigNewDevice>();
            foreach (HBZeroConfigNewDevice newDevice in GetAllNewDevices(includingLocked))
            {
                // Current-culture, case-insensitive match on the stored Interface entry; the order
                // produced by the general overload is kept.
                if (string.Equals(newDevice.Interface, interfaceName, StringComparison.CurrentCultureIgnoreCase))
                {
                    result.Add(newDevice);
                }
            }

            return result;
        }

        /// <summary>
        /// Get all devices in the queue
        /// </summary>
        public static IList<HBZeroConfigNewDevice> GetAllNewDevices(bool includingLocked = false)
        {
            List<HBZeroConfigNewDevice> devices = new List<HBZeroConfigNewDevice>();
            string queuePath = NewDeviceQueuePath;
            // Creating the root means first use returns an empty list rather than failing on
            // GetDirectories.
            if (!Directory.Exists(queuePath))
            {
                Directory.CreateDirectory(queuePath);
            }

            string[] directories = Directory.GetDirectories(queuePath);
            try
            {
                // Natural ordering puts knx+2 before knx+10. If that comparer fails, for example
                // when the native library can't be loaded, the default string sort is used
                // instead.
                Array.Sort(directories, new LogicalStringComparer());
            }
            catch { Array.Sort(directories); }

            foreach (string path in directories)
            {
                HBZeroConfigNewDevice device = new HBZeroConfigNewDevice(path);
                string name = Path.GetFileName(path);
                if (name == null || name.StartsWith("_"))
                {
                    continue;
                }

                // Entries missing type, id or interface are skipped regardless of includingLocked.
                if (string.IsNullOrEmpty(device.ZeroConfigType) || string.IsNullOrEmpty(device.DeviceIdString) || string.IsNullOrEmpty(device.Interface))
                {
                    continue;
                }

                // Locked entries appear only when includingLocked is true.
                if (includingLocked || !device.IsLocked)
                {
                    devices.Add(device);
                }
            }

            return devices;
        }

        public static string LocateTemplate(string zeroConfigType)
        {
            // Each subdirectory of TemplatesRoot is a candidate. The first one in GetDirectories
            // order whose ZeroConfigTypes.txt lists the type wins, and null means none did.
            string[] templateDirectories = Directory.GetDirectories(GlobalParameters.TemplatesRoot);
            foreach (var dir in templateDirectories)
            {
                if (!File.Exists(Path.Combine(dir, "ZeroConfigTypes.txt")))
                {
                    continue;
                }

                // The file holds semicolon-separated types, compared after trimming and ignoring
                // case, so a file containing a.b; C.D matches the type c.d.
                string[] zcTypes = File.ReadAllText(Path.Combine(dir, "ZeroConfigTypes.txt")).Split(';');
                foreach (var zcType in zcTypes)
                {
                    if (string.Equals(zcType.Trim(), zeroConfigType.Trim(), StringComparison.InvariantCultureIgnoreCase))
                    {
                        return dir;
                    }
                }

            }

            return null;
        }

        /// <summary>
        /// Instantiate Control from this device onto the House Base
        /// </summary>
        /// <param name="desc">Description of new Control</param>
        public HouseBaseNode InstantiateDevice(string desc)
        {
            // Non-generic entries can be instantiated only while unlocked. Generic entries are
            // marked locked, which hides them from default listings, but they are not blocked
            // here.
            if (!this.IsGenericDevice && this.IsLocked)
            {
                throw new Exception("Already locked");
            }

            string finalDirectory = null;
            if (this.IsGenericDevice)
            {
                this.IsLocked = true;
            }

            string input = LocateTemplate(this.ZeroConfigType);
            if (string.IsNullOrEmpty(input))
            {
                throw new Exception("Template for ZeroConfig type " + this.ZeroConfigType + " not found on this device.");
            }

            // The template directory name encodes the target: the segment before the first dot is
            // the type folder and the next one is the module folder, so dimmer.x places the
            // control under HouseBaseRoot/dimmer/x. A name without a dot makes parts[1] throw
            // IndexOutOfRangeException.
            string templateName = Path.GetFileName(input);
            string[] parts = templateName.Split('.');
            string type = parts[0];
            string wrapModuleType = parts[1];
            finalDirectory = HouseBaseNode.CreateNonExistingFullPath(
                Path.Combine(GlobalParameters.HouseBaseRoot, type, wrapModuleType), desc, false);

            try
            {
                HouseBaseNode instance = InstantiateFromTemplate(input, finalDirectory, desc);
                // Records on the new control which queued device id it came from.
                instance.WriteText("QueuedDeviceId", this.DeviceIdString);
                foreach (var parameterFile in Directory.Exists(this.ParametersPath) ? Directory.GetFiles(this.ParametersPath, "*.*") : new string[0])
                {
                    File.Copy(parameterFile, Path.Combine(instance.HouseBasePath, Path.GetFileName(parameterFile)), true);
                }

                HouseBaseNode pictureNode = new HouseBaseNode(Path.Combine(instance.HouseBasePath, "equipmentPicture"));
                pictureNode.MakePath();
                // The picture copy is optional, and the copy keeps the name picture.png unless a
                // description applies.
                if (File.Exists(this.DisplayPictureFullPath))
                {
                    var setPictureFileName = Path.Combine(pictureNode.HouseBasePath, this.DisplayPictureFileName);
                    if (!string.IsNullOrEmpty(this.DisplayPictureDesc))
                    {
                        // When a description is set, the copy is named after it: Kitchen lamp
                        // becomes Kitchen lamp.png. A description that resolves outside the
                        // picture directory, such as ../x, falls back to picture.png.
                        var describedPictureFileName = Path.Combine(pictureNode.HouseBasePath, this.DisplayPictureDesc + Path.GetExtension(this.DisplayPictureFileName));
                        if (IsWithinDirectory(pictureNode.HouseBasePath, describedPictureFileName))
                        {
                            setPictureFileName = describedPictureFileName;
                        }
                    }
                    File.Copy(this.DisplayPictureFullPath, setPictureFileName, true);
                }

                if (!this.IsGenericDevice)
                {
                    // Non-generic entries leave the queue only after every copy above has
                    // succeeded; generic entries stay for reuse.
                    Directory.Delete(HouseBasePath, true);
                }

                return instance;
            }
            catch (Exception)
            {
                // Rollback removes the partly built control and swallows cleanup errors, so the
                // original exception is rethrown with its stack. The entry is then unlocked.
                try
                {
                    if (finalDirectory != null && Directory.Exists(finalDirectory))
                    {
                        Directory.Delete(finalDirectory, true);
                    }
                }
                catch { }
                this.IsLocked = false;
                throw;
            }

        }

        public HouseBaseTypeEnum HouseBaseType
        {
            get
            {
                // Uses the same first name segment that InstantiateDevice uses as the type folder,
                // and throws when no template lists ZeroConfigType.
                string templatePath = LocateTemplate(this.ZeroConfigType);
                if (string.IsNullOrEmpty(templatePath))
                {
                    throw new Exception("Template for ZeroConfig type " + this.ZeroConfigType + " not found on this device.");
                }

                string templateName = Path.GetFileName(templatePath);
                string[] parts = templateName.Split('.');
                string house_base_type = parts[0];

                switch (house_base_type)
                {
                    case "relais":
                        return HouseBaseTypeEnum.Relais;
                    case "dimmer":
                        return HouseBaseTypeEnum.Dimmer;
                    // The template prefix webmenu maps to Director, not to a same-named value.
                    case "webmenu":
                        return HouseBaseTypeEnum.Director;
                    case "shutter":
                        return HouseBaseTypeEnum.Shutter;
                    case "switch":
                        return HouseBaseTypeEnum.Switch;
                    case "alarm":
                        return HouseBaseTypeEnum.Alarm;
                    case "meteo":
                        return HouseBaseTypeEnum.Meteo;
                }

                // Any other prefix gives Unknown, including differently cased ones, since the
                // switch is case-sensitive.
                return HouseBaseTypeEnum.Unknown;
            }
        }

        private class LogicalStringComparer : IComparer<string>
        {
            /// <summary>
            /// Binds to the Windows shell function StrCmpLogicalW, which compares runs of digits by
            /// numeric value. Where shlwapi.dll is unavailable the call fails, and GetAllNewDevices
            /// catches that and falls back to the default sort.
            /// </summary>
            [System.Runtime.InteropServices.DllImport("shlwapi.dll", EntryPoint = "StrCmpLogicalW", ExactSpelling = true, CharSet = System.Runtime.InteropServices.CharSet.Unicode)]
            private static extern int StrCmpLogical(string first, string second);
            public int Compare(string first, string second)
            {
                int result = StrCmpLogical(first, second);
                return result;
            }
        }
    }
}
