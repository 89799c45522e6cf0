using HouseBaseData;
using HouseBaseData.Controls.Devices;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;
using InterfacesAndClasses2.Helper;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;
using KissNetDevice.Helper;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.IO;

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    /// <summary>
    ///     Defines an cloud camera with features for the KissNet protocol.
    /// </summary>
    public class KissNetCamera : HBCamera, IKissNetDevice
    {
        /// <summary>
        /// Low-priority files are rechecked in HasChanges at most once per this many milliseconds,
        /// unless forceNoPriorityCheck is set.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 1000;
        /// <summary>
        /// Shared by all cameras and filled lazily on the first HasChanges call, so every instance
        /// uses the field names of whichever instance came first.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;

        private string _address;

        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        protected KissNetHelper.PriorityFilesEmptyClass highPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();
        protected KissNetHelper.PriorityFilesEmptyClass lowPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();
        /// <summary>
        /// int.MinValue marks "not read yet"; the first Channel get loads it from the file and
        /// defaults to 1.
        /// </summary>
        private int _channel = int.MinValue;

        /// <summary>
        ///     Constructor from parent node.
        /// </summary>
        /// <param name="houseBasePath">The House Base path, i.e. the parent node.</param>
        public KissNetCamera(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }


        /// <summary>
        ///     Gets or sets the address of the cloud camera.
        /// </summary>
        public string Address
        {
            get
            {
                // Reads from the file again whenever the cached value is null or blank, so an
                // empty stored address is re-read on every get.
                if (string.IsNullOrWhiteSpace(_address)) _address = ReadText("Address");
                return _address;
            }
            set
            {
                _address = value;
                WriteText("Address", value);
            }
        }


        public int Channel
        {
            get
            {
                if (_channel == int.MinValue) _channel = ReadIntegerText("Address_Channel", 1);
                return _channel;
            }
            set
            {
                _channel = value;
                WriteText("Address_Channel", value.ToString());
            }
        }

        public DateTime HeartBeat
        {
            get { return ReadDateTimeText("HeartBeat", DateTime.MinValue); }
            set { WriteDateTimeText("HeartBeat", value); }
        }


        /// <summary>
        /// Creates a new cloud camera if it does not already exist.
        /// </summary>
        /// <param name="houseBaseRoot">Path to the House Base root.</param>
        /// <param name="deviceAddress">Address of the device (gateway).</param>
        /// <param name="address">Address of the cloud camera.</param>
        /// <param name="channel">Address channel of the cloud camera.</param>
        /// <param name="floor">Floor, i.e. position within the house.</param>
        /// <param name="description">Description of the cloud camera (if it already exists, no description is updated).</param>
        /// <param name="room">Room, i.e. position within the house.</param>
        /// <returns>Returns the cloud camera (either new created one or the existing one).</returns>
        public static KissNetCamera InstantiateCamera(string houseBaseRoot, string deviceAddress, string address,
            int channel, string floor, string description = "", string room = "")
        {
            KissNetCamera newDevice = null;

            // check for existing device
            var searchForCameras = KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindCameras(new HBRoot(houseBaseRoot), interfaceName, deviceAddress));
            // If several cameras match address and channel, the last one found wins. The address
            // comparison ignores case.
            foreach (var searchForCamera in searchForCameras)
                if (string.Equals(address, searchForCamera.Address, StringComparison.CurrentCultureIgnoreCase) && channel == searchForCamera.Channel)
                    newDevice = searchForCamera;

            // generate new one or update reading information values
            var enif = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (newDevice == null)
            {
                var identification = enif.ProductId + "_camera_" + enif.DeviceId;
                var idx = 1;

                // create new device
                newDevice = new KissNetCamera(Path.Combine(houseBaseRoot, "Sensors", "Cameras", identification));
                // Folder names are tried as identification, then identification_2,
                // identification_3 and so on. The first name is never given a suffix of 1, because
                // idx is incremented before use.
                while (newDevice.Exists())
                    newDevice = new KissNetCamera(Path.Combine(houseBaseRoot, "Sensors", "Cameras",
                        identification + "_" + ++idx));

                // generate
                newDevice = (KissNetCamera) KissNetHelper.CreateKissNetDevice(newDevice, deviceAddress);
                // The template is instantiated after CreateKissNetDevice, and the position,
                // address and description values are written afterwards, so they override the
                // template's values.
                HBNode.InstantiateFromTemplate(Path.Combine(TemplatesRoot, "Cloud.Camera"), newDevice.HouseBasePath);
                // Places cameras horizontally by index and caps them at 500 px, e.g. idx 1 gives
                // 100px, idx 2 gives 145px, and idx 10 or more gives 500px.
                newDevice.WriteText("PosX", Math.Min((idx + 1) * 45 + 10, 500) + "px");
                // Spreads cameras vertically between 70 and 169 px, keyed on the device id hash,
                // so entries of different gateways tend not to overlap. The value varies between
                // runs, because string hash codes differ per process.
                var h = 70 + Math.Abs(enif.DeviceId.GetHashCode()) % 100;
                newDevice.WriteText("PosY", h + "px");

            }

            // update data
            newDevice.DeviceAddress = deviceAddress;
            newDevice.Address = address;
            newDevice.Channel= channel;

            // update description
            if (!string.IsNullOrWhiteSpace(description))
                newDevice.Description = LanguageHelper.MapLanguageText(description) != null
                    ? LanguageHelper.MapLanguageText(description).ToString()
                    : description;
            else
            {
                var cloudDev = new HBCloudDevice(houseBaseRoot, deviceAddress);
                newDevice.UpdateDescription(cloudDev.Exists() ? cloudDev.Description : "", enif.ProductId);
            }

            // overwrite different values
            newDevice.WriteText("PosP", floor);
            if (!string.IsNullOrWhiteSpace(room)) newDevice.PosRoom = room;

            return newDevice;
        }

        /// <summary>
        /// Assigns the description of a cloud camera.
        /// </summary>
        /// <param name="description">The description from the XML (if found).</param>
        /// <param name="productId">The product Id from the XML or address information.</param>
        public void UpdateDescription(string description, string productId)
        {
            var addOn = description;
            if (string.IsNullOrEmpty(description))
                addOn = productId;
            Description = "Kamera " + addOn;

            // Channel 1 and below use "Kamera <addOn>", while higher channels include the number,
            // e.g. channel 2 with product "X" gives "Kamera 2 X".
            if (Channel > 1)
                Description = "Kamera " + Channel + " " + addOn;
        }

        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
            {
            var list = new KissNetTelegrams();

            // filter; only if telegram is a event one; common commands can be send
            if (telegram is KissNetEventTelegram)
                if (!doNotCheck)
                    if (!string.Equals(telegram.AddressFrom, Address, StringComparison.CurrentCultureIgnoreCase) ||
                        ((KissNetEventTelegram) telegram).Channel != Channel)
                        return list;

            // cloud camera exists?
            if (!Exists()) return list;

            if (telegram is KissNetEventCameraChange)
            {
                var te = (KissNetEventCameraChange) telegram;

                // Check status flag and set disable flag
                if (Disabled) Disabled = false;

                LogAction("Camera change received [" + te.AddressFrom + "." + te.Channel + "] -> " +
                          (te.State?.Length ?? 0) + " bytes");
                // An empty or null state leaves the stored images untouched. The camera is still
                // re-enabled and the specific telegrams still run.
                if (!string.IsNullOrEmpty(te.State))
                    try
                    {
                        // The same full image is written both as the picture and as the thumbnail.
                        // No scaling takes place.
                        DecodeBase64AndSaveToFile(Path.Combine(HouseBasePath, "StandPic_Picture.jpg"), te.State);
                        DecodeBase64AndSaveToFile(Path.Combine(HouseBasePath, "StandPic_Picture_Tumb.jpg"), te.State);
                    }
                    catch (Exception ex)
                    {
                        // Invalid Base64 or a file error is only logged, so one bad image does not
                        // stop telegram processing.
                        LogAction("[ERR] Unable to save camera image -> " + ex.Message);
                    }
            }

            // add specific telegrams
            list.Add(ProcessSpecificTelegram(telegram));

            return list;
        }


        /// <summary>
        ///     Overwrite this methods for the specific cloud camera to return commands from the file structure.
        /// </summary>
        /// <param name="telegram">Telegram to send to the device.</param>
        /// <returns>Returns a list of telegram to send.</returns>
        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            var list = new KissNetTelegrams();

            return list;
        }

        /// <summary>
        /// Decodes Base64 to bytes and saves to file.
        /// </summary>
        /// <param name="filename">The path to file.</param>
        /// <param name="base64String">The base64 string.</param>
        private static void DecodeBase64AndSaveToFile(string filename, string base64String)
        {
            var data = Convert.FromBase64String(base64String);
            using (var sw = new FileStream(filename, FileMode.Create))
            {
                sw.Write(data, 0, data.Length);
                sw.Flush();

                // The change is reported while the stream is still open, after the data has been
                // flushed.
                IOAccess.FileChangedManually(filename);
            }
        }


        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = KissNetHelper.GetAllFieldsFromClass(highPriorityFiles);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles);

            foreach (var field in ListHighPriorityFiles)
                if (HasFileChanged(field, ".txt", listOfFileChanges))
                    return true;

            // High-priority files are checked on every call, while low-priority ones are checked
            // only when forced or when the interval has passed. A check that returns early still
            // counts as the last check.
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (var field in ListLowPriorityFiles)
                    if (HasFileChanged(field, ".txt", listOfFileChanges))
                        return true;
            }

            return false;
        }

        /// <summary>
        ///     Checks all file changes and creates KissNet telegrams to send.
        /// </summary>
        /// <param name="forceAll">Forces the check, even if no changes were made to the file.</param>
        /// <returns>Returns the KissNet telegram.</returns>
        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            // do not send, if 
            // .. camera is disabled
            var list = new KissNetTelegrams();
            // Disabled or deleted cameras produce no commands. A camera is re-enabled only by
            // receiving a camera change event in ProcessTelegram.
            if (!Exists() || Disabled) return list;
    
            // correct missing files, do not store in file system
            if (Exists() && !ExistsText(LowPriorityFiles.VideoUserName)) VideoUserName = "";
            if (Exists() && !ExistsText(LowPriorityFiles.VideoPassword)) VideoPassword = "";

            // generate answer
            if (forceAll || HasFileChanged(LowPriorityFiles.VideoUserName))
                list.Add(new KissNetCommandCameraConfig(GlobalParameters.CloudAddress, Address, "user", VideoUserName));
            if (forceAll || HasFileChanged(LowPriorityFiles.VideoPassword))
                list.Add(new KissNetCommandCameraConfig(GlobalParameters.CloudAddress, Address, "password", VideoPassword));
            CheckForSpecificChanges(list, forceAll);
            
            return list;
        }

        /// <summary>
        ///     Can be overwritten if inherited classes needs further changes.
        /// </summary>
        /// <param name="telegrams">The current telegram dictionary which so far has been generated.</param>
        /// <param name="forceAll">Value to overwrite to the HasFileChanged call.</param>
        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
        }


        /// <summary>
        ///     Get a list of camera from a "Cameras" folder and generate objects from the found
        ///     CloudCam nodes.
        /// </summary>
        /// <param name="hbRoot">House Base root node where to search for cameras.</param>
        /// <param name="interfaceName">Interface name to search for.</param>
        /// <param name="deviceAddress">Device address to search for.</param>
        /// <param name="address">Address to search for.</param>
        /// <param name="channel">Channel to search for.</param>
        /// <returns>Returns a list of cloud camera nodes with this sub class.</returns>
        public static List<KissNetCamera> FindCameras(HBRoot hbRoot, string interfaceName, string deviceAddress = "", string address = "", int channel = -1)
        {
            if (hbRoot == null || !hbRoot.Exists())
                return new List<KissNetCamera>();

            var list = new List<KissNetCamera>();
            foreach (HBCamera device in HBCamera.FindAll(hbRoot.HouseBasePath))
            {
                // filter not for device address
                if (!KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, device))
                    continue;

                // check address and channel and add to list
                var inst = (KissNetCamera)KissNetHelper.CreateKissNetDevice(device, device.DeviceAddress);
                // CreateKissNetDevice may return null for devices it cannot convert, and these are
                // skipped.
                if (inst != null && KissNetHelper.CheckAddressAndChannel(address, channel, inst))
                    list.Add(inst);
            }

            return list;
        }


        /// <summary>
        /// Gets a list of cameras for each House Base assigned.
        /// </summary>
        /// <param name="houseBases">Paths to the House Base root node.</param>
        /// <returns>List of equivalent dictionaries, key is the cloud camera and value the HouseBaseGuid.</returns>
        public static List<KeyValuePair<KissNetCamera, string>> FindCameras(List<string> houseBases)
        {
            var list = new List<KeyValuePair<KissNetCamera, string>>();
            foreach (var hbPath in houseBases)
            {
                var root = new HBNode(Path.Combine(hbPath, "Sensors", "Cameras"));
                foreach (var child in root.SubNodes)
                {
                    var _interface = child.ReadText("Interface");
                    // The interface list is fetched again for every child node.
                    var interfaces = KissNetHelper.GetListOfKissNetInterfaces();
                    // Only nodes whose Interface text matches a KissNet interface name, ignoring
                    // case, are turned into cameras. This needs no device address lookup.
                    var any = interfaces.Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase));

                    if (any)
                    {
                        var camera = new KissNetCamera(child.HouseBasePath);
                        // The HouseBaseGuid is taken to be the last path segment after a
                        // backslash. A path without a backslash yields the whole string.
                        list.Add(new KeyValuePair<KissNetCamera, string>(camera, hbPath.Substring(hbPath.LastIndexOf("\\") + 1)));
                    }
                }
            }

            return list;
        }

        /// <summary>
        /// Gets a list of cloud camera and a memory cloud camera object.
        /// This class is used for the parallel processing to be secure that no cloud camera is read multiple times from the hard disk.
        /// </summary>
        /// <param name="houseBases">Paths to the House Base root nodes.</param>
        /// <returns>Returns a list of memory cloud cameras including the HouseBaseGuid.</returns>
        public static List<MemoryCloudCamera> CachedList(List<string> houseBases)
        {
            var list = new List<MemoryCloudCamera>();

            foreach (var device in FindCameras(houseBases))
                list.Add(new MemoryCloudCamera
                {
                    DeviceAddress = device.Key.DeviceAddress,
                    CloudCamera = device.Key,
                    HouseBaseGuid = device.Value
                });

            return list;
        }



        /// <summary>
        /// Intermediate file structure to structure the information within the cloud camera file system.
        /// Files which should be checked with a high priority.
        /// </summary>
        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
        }

        /// <summary>
        /// Intermediate file structure to structure the information within the cloud camera file system.
        /// Files which should be checked with a low priority.
        /// </summary>
        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public static string VideoUserName = "VideoUserName";
            public static string VideoPassword = "VideoPassword";
        }

        /// <summary>
        ///     Helper class to buffer memory.
        /// </summary>
        public class MemoryCloudCamera : KissNetHelper.MemoryCloudDevice
        {
            /// <summary>
            /// Constructor to set the type.
            /// </summary>
            public MemoryCloudCamera()
            {
                Type = HouseBaseType.Camera;
            }

            /// <summary>
            /// Cloud camera equivalent.
            /// </summary>
            public KissNetCamera CloudCamera { get; set; }
        }
    }
}
