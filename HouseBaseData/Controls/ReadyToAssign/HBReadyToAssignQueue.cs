using HouseBaseData.Enum;
using HouseBaseData.Interface;
using Newtonsoft.Json;
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;

namespace HouseBaseData.Controls.ReadyToAssign
{
    /// <summary>
    /// Per-interface queue of discovered devices; each queued device is a subfolder of
    /// NewDeviceQueuePath and the visible count is cached in Counter.txt under ReadyToAssignPath.
    /// </summary>
    public class HBReadyToAssignQueue : HBNode
    {

        public const string FOLDER_NAME = "ReadyToAssign";

        private readonly string _interfaceName;

        public HBReadyToAssignQueue(string houseBasePath, string houseBaseRoot, string interfaceName) : base(houseBasePath)
        {
            _houseBaseRoot = houseBaseRoot;
            _interfaceName = interfaceName;
        }

        public string ReadyToAssignPath
        {
            // Root, then "Controls", then "ReadyToAssign", then the interface name, so each
            // interface gets its own queue and counter.
            get { return Path.Combine(_houseBaseRoot, "Controls", FOLDER_NAME, _interfaceName); }
        }

        public string NewDeviceQueuePath
        {
            // Reading this property creates the folder when it is missing, so callers can
            // enumerate it right away.
            get 
            {
                string newDeviceQueuePath = Path.Combine(ReadyToAssignPath, "NewDeviceQueue");
                if (!Directory.Exists(newDeviceQueuePath)) IOAccess.DirectoryCreate(newDeviceQueuePath);
                return newDeviceQueuePath;
            }
        }

        private DateTime ReadyToAssignLastInsert
        {
            get { return ReadDateTimeText("LastInsert", DateTime.MinValue); }
            set { WriteDateTimeText("LastInsert", value); }
        }

        private int ReadyToAssignCounter
        {
            // The getter may rescan the queue before reading, so the cached value can change
            // between two reads.
            get
            {
                UpdateCounter();
                return ReadIntegerText("Counter", 0);
            }
            set { WriteText("Counter", value.ToString()); }
        }

        public HBReadyToAssignDevice GetNewDeviceInQueue(string name)
        {
            // The folder name is derived from the given name, so two ids that map to the same
            // compatible filename share one folder.
            string path = Path.Combine(NewDeviceQueuePath, MakeCompatibleFilename(name));
            return new HBReadyToAssignDevice(path);
        }

        /// <summary>
        /// creates new device in new-device-queue (if not already exists) and sets parameters
        /// </summary>
        /// <param name="deviceId">[can be set to null and will be merged and completed by address, type and channel, if device already exists in queue] unique id for comparing devices i.e "switch_1"</param>
        /// <param name="address">[mandatory] physical device address i.e mystrom "192.168.178.36", eib-channel "1.2.7", tasmota "3", venetian-blind bridgeId i.e "u2T9nF2x-NO0BW9c" is needed while adding new group to bridge</param>
        /// <param name="deviceAddress">[mandatory] what is address ref calling interface? address of ip interface ("static ip" , "dhcp"), tasmota interface, venetian-blind gateway ("bridge_1", "bridge_2"), this address will be stored as "DeviceAddress" in housebase</param>
        /// <param name="displayTitle">[mandatory] displayed title with language info i.e. '{LanguageMessage=="Steckdose 1", LanguageId=="switch.1"}'</param>
        /// <param name="displayInfo1">[mandatory] displayed text in info-line 1 with language info i.e. '{LanguageMessage=="On / Off", LanguageId=="onoff"}'</param>
        /// <param name="interfaceType">interface type i.e. "MyStromGw", "PhilipsHue", "Tasmota", "VenetianBlind"</param>
        /// <param name="deviceType">device type i.e. "Switch", "Light", "Relais"</param>
        /// <param name="imageType">image type for displaying on pda i.e. "m3027.light.wmf"</param>
        /// <param name="typeInHouseBase">mapped enum type to housebase nodes</param>
        /// <param name="smartIconType">type of icos i.e. "tmi-relais-on"</param>
        /// <param name="channel">device channel</param>
        /// <param name="displayCanIdentify">ignore this setting</param>
        /// <param name="info">additional info which is stored in new-device-queue</param>
        /// <param name="displayInfo2">[optional] something else to show</param>
        /// <param name="displayDescription">[optional] description text to show with language info i.e. '{LanguageMessage=="Steckdose 1", LanguageId=="switch.1"}'</param>
        /// <param name="isHiddenBySystem">[optional, default:false] this device isn't shown ind new-device-list</param>
        /// <param name="parameters">[optional] additional parameters for housebase generation i.e. "http command", "http response value at", "mqtt topic" </param>
        /// <returns>new created instance 'HBReadyToAssignDevice' (if exists, found assigned instance will be returned, caller has to set "DeviceId" )</returns>
        public HBReadyToAssignDevice CreateOrMergeNewDeviceInQueue(string deviceId,
            string address,
            string deviceAddress,
            DisplayStringWithResourcesData displayTitle,
            DisplayStringWithResourcesData displayInfo1,
            string interfaceType,
            string deviceType, 
            string imageType, 
            HouseBaseType typeInHouseBase, 
            string smartIconType, 
            int channel = 0,
            DisplayCanIdentifyData displayCanIdentify = null,
            string info = null,
            DisplayStringWithResourcesData displayInfo2 = null,
            DisplayStringWithResourcesData displayDescription = null,
            bool isHiddenBySystem = false,
            Dictionary<string, string> parameters = null)
        {
            // find HBInterface to check existance
            HBZalsazoGatewayInterface hbInterface = HBZalsazoGatewayInterface.FindByName(_houseBaseRoot, _interfaceName);
            // Fails before anything is written, so no queue entry is created for an interface that
            // does not exist.
            if (!hbInterface.Exists())
                throw new DirectoryNotFoundException("Interface " + _interfaceName + " not found!");

            // A blank id is rebuilt from address, type and channel, so repeated reports of the
            // same channel merge into one entry.
            if (String.IsNullOrWhiteSpace(deviceId))
                deviceId = HBReadyToAssignDevice.MakeDeviceId(address, typeInHouseBase, channel);

            // find existing entry first
            HBReadyToAssignDevice hbReadyToAssignDevice = null;
            // Ids are compared case-insensitively against the stored DeviceId, not the folder
            // name, so a renamed folder is still found.
            foreach (var dirName in System.IO.Directory.GetDirectories(NewDeviceQueuePath))
            {
                HBReadyToAssignDevice testHbReadyToAssignDevice = new HBReadyToAssignDevice(dirName);
                if (string.Equals(testHbReadyToAssignDevice.DeviceId, deviceId, StringComparison.InvariantCultureIgnoreCase))
                {
                    hbReadyToAssignDevice = testHbReadyToAssignDevice;
                    break;
                }
            }

            bool isNew = hbReadyToAssignDevice == null;
            if (hbReadyToAssignDevice == null)
            {
                // Only a new entry gets FirstSeen, so merging keeps the original discovery time.
                hbReadyToAssignDevice = GetNewDeviceInQueue(deviceId);
                hbReadyToAssignDevice.MakePath();
                hbReadyToAssignDevice.FirstSeen = DateTime.UtcNow;
                hbReadyToAssignDevice.DeviceId = deviceId;
                ReadyToAssignLastInsert = DateTime.Now;
            }

            // Every field is overwritten on merge, including optional ones, so passing null clears
            // a value stored earlier.
            hbReadyToAssignDevice.Interface = _interfaceName;
            hbReadyToAssignDevice.Address = address;
            hbReadyToAssignDevice.Channel = channel;
            hbReadyToAssignDevice.DeviceAddress = deviceAddress;
            hbReadyToAssignDevice.InterfaceType = interfaceType;
            hbReadyToAssignDevice.DeviceType = deviceType;
            hbReadyToAssignDevice.TypeInHouseBase = typeInHouseBase;
            hbReadyToAssignDevice.DisplayTitle = displayTitle;
            hbReadyToAssignDevice.DisplayDescription = displayDescription;
            hbReadyToAssignDevice.DisplayInfo1 = displayInfo1;
            hbReadyToAssignDevice.DisplayInfo2 = displayInfo2;
            hbReadyToAssignDevice.ImageType = imageType;
            hbReadyToAssignDevice.SmartIconType = smartIconType;
            hbReadyToAssignDevice.Info = info;
            hbReadyToAssignDevice.DisplayCanIdentify = displayCanIdentify;
            hbReadyToAssignDevice.IsHiddenBySystem = isHiddenBySystem;

            // Parameters are only added or overwritten; keys missing from this call keep their old
            // values.
            if (parameters != null)
            {
                foreach (var pair in parameters)
                {
                    hbReadyToAssignDevice.SetParameter(pair.Key, pair.Value);
                }
            }

            // The counter goes up only for new visible entries; UpdateCounter rescans to correct
            // any drift.
            if (isNew && !hbReadyToAssignDevice.IsHiddenBySystem)
                ReadyToAssignCounter++;

            return hbReadyToAssignDevice;
        }

        /// <summary>
        /// checks if device is in new-device-queue
        /// </summary>
        /// <param name="deviceId"> unique id to check</param>
        public bool ExistDeviceInQueue(string deviceId)
        {
            // Linear scan that loads every entry; the cost grows with the queue size.
            foreach (var dirName in System.IO.Directory.GetDirectories(NewDeviceQueuePath))
            {
                HBReadyToAssignDevice testHbReadyToAssignDevice = new HBReadyToAssignDevice(dirName);
                if (string.Equals(testHbReadyToAssignDevice.DeviceId, deviceId, StringComparison.InvariantCultureIgnoreCase))
                    return true;
            }
            return false;
        }

        /// <param name="days">integer -> new devices got created in the past x days; 0 -> new devices in queue</param>
        /// <returns>
        /// true if new (unassigned) devices in queue otherwise false
        /// </returns>
        public bool HasNewDevices(float days = 0)
        {
            if (!Directory.Exists(NewDeviceQueuePath))
                return false;

            // With days == 0 a positive counter answers true at once; otherwise it checks whether
            // the last insert falls inside the window.
            if (days == 0 && ReadyToAssignCounter > 0)
                return true;

            // LastInsert is compared with local time, so with days == 0 and an empty queue this is
            // true only if LastInsert lies in the future.
            return (ReadyToAssignLastInsert.AddDays(days) > DateTime.Now);
        }

        private void UpdateCounter()
        {
            // Rescans at most once every five minutes; in between, the increments and decrements
            // from create and delete stand alone.
            if (System.IO.File.GetLastWriteTime(Path.Combine(ReadyToAssignPath, "Counter.txt")).AddMinutes(5) > DateTime.Now)
                return;

            int counter = 0;

            foreach (string dirName in System.IO.Directory.GetDirectories(NewDeviceQueuePath))
            {
                //hidden by system (_*) dont include at all in counter
                string name = System.IO.Path.GetFileName(dirName);
                // Folders whose name starts with "_" are hidden by the system and never counted.
                if (name != null && name.StartsWith("_"))
                    continue;

                HBReadyToAssignDevice readyToAssignDevice = new HBReadyToAssignDevice(dirName);
                //check for minimal required variables: interfaceType and deviceId
                if (string.IsNullOrEmpty(readyToAssignDevice.InterfaceType) || 
                    string.IsNullOrEmpty(readyToAssignDevice.DeviceId) ||
                    string.IsNullOrEmpty(readyToAssignDevice.Interface))
                {
                    // this device is defect, so dont count it
                    continue;
                }

                //hidden by system: dont count
                if (readyToAssignDevice.IsHiddenBySystem)
                {
                    continue;
                }

                //otherwise count this device
                counter++;
            }

            // Setting the counter rewrites Counter.txt, which also resets the five-minute window
            // checked above.
            ReadyToAssignCounter = counter;
        }

        public void Delete(HBReadyToAssignDevice node)
        {
            if (node == null)
                return;

            // The decrement happens before the delete, so a failing delete still lowers the count
            // until the next rescan.
            if (!node.IsHiddenBySystem)
                ReadyToAssignCounter--;

            node.Delete();
        }

        public IList<HBReadyToAssignDevice> GetAllNewDevicesFromThisInterface(bool includingLockedAndHidden = false)
        {
            var list = new List<HBReadyToAssignDevice>();

            foreach (HBReadyToAssignDevice device in GetAllNewDevices(includingLockedAndHidden))
            {
                // Compared with the current culture, while ids in the queue are compared with the
                // invariant culture.
                if (string.Equals(device.Interface, _interfaceName, StringComparison.CurrentCultureIgnoreCase))
                    list.Add(device);
            }

            return list;
        }

        /// <summary>
        /// Removes entries that lack any required field or whose interface no longer exists, hidden
        /// entries included.
        /// </summary>
        public void DeleteCorruptAndNonExistingDevices()
        {
            // delete defect or destroyed (interface has been deleted) devices, must be also unlocked (includingLocked = true)
            foreach (HBReadyToAssignDevice d in GetAllNewDevices(true))
            {
                //check for minimal required variables: interfaceType and deviceId
                if (string.IsNullOrEmpty(d.InterfaceType) ||
                    string.IsNullOrEmpty(d.DeviceId) ||
                    string.IsNullOrEmpty(d.Interface) ||
                    !HBZalsazoGatewayInterface.FindByName(_houseBaseRoot, d.Interface).Exists())
                {
                    // Errors are swallowed so one entry that cannot be deleted does not stop the
                    // rest of the sweep.
                    try
                    {
                        Delete(d);
                    }
                    catch (Exception)
                    {
                    }
                }
            }
        }

        public IList<HBReadyToAssignDevice> GetAllNewDevices(bool includingLockedAndHidden = false)
        {
            var list = new List<HBReadyToAssignDevice>();

            // Read once, because each read of the property checks for the folder and may create
            // it.
            string newDeviceQueuePath = NewDeviceQueuePath;
            if (!Directory.Exists(newDeviceQueuePath)) IOAccess.DirectoryCreate(newDeviceQueuePath);

            string[] dirNames = System.IO.Directory.GetDirectories(newDeviceQueuePath);

            // Natural ordering puts "dev2" before "dev10"; if the native call fails, it falls back
            // to ordinal sorting.
            try { Array.Sort(dirNames, new IntelligentComparer()); } catch { Array.Sort(dirNames); }

            foreach (string dirName in dirNames)
            {
                HBReadyToAssignDevice readyToAssignDevice = new HBReadyToAssignDevice(dirName);

                //hidden by system (_*) or hidden by user (not locked)
                string name = System.IO.Path.GetFileName(dirName);
                // Folders starting with "_" are skipped even when includingLockedAndHidden is
                // true.
                if (name != null && name.StartsWith("_"))
                    continue;

                if (includingLockedAndHidden || !readyToAssignDevice.IsHiddenBySystem)
                    list.Add(readyToAssignDevice);
            }

            return list;
        }

        /// <summary>
        /// Wraps the Windows shell call StrCmpLogicalW, which compares digit runs as numbers.
        /// </summary>
        private class IntelligentComparer : IComparer<string>
        {
            [DllImport("shlwapi.dll", CharSet = CharSet.Unicode)]
            private static extern int StrCmpLogicalW(string x, string y);

            public int Compare(string x, string y)
            {
                return StrCmpLogicalW(x, y);
            }
        }
    }
}
