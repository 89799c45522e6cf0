/*
 * Links a HouseBase binary detector node to KissNet telegrams, using the same pattern as the color
 * dimmer. InstantiateDetector finds or creates the node from the "Cloud.Detector" template and
 * writes its addressing, description and position. FindDetectors and CachedList list existing
 * nodes. ProcessTelegram stores the state from a detector change event and runs the "Prg_On" or
 * "Prg_Off" script. The polling side only calls the subclass hook: no priority files are declared,
 * and CheckForChanges produces no telegrams itself.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using KissNetData;
using KissNetData.Event;
using HouseBaseData;
using HouseBaseData.Controls.Devices;
using HouseBaseData.Enum;
using HouseBaseData.Sensors;
using InterfacesAndClasses2.Helper;
using KissNetDevice.Helper;

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    public class KissNetDetector : HBDetector, IKissNetDevice
    {
        /// <summary>
        /// int.MinValue means the channel has not been read yet; the default is 1.
        /// </summary>
        private int _channel = int.MinValue;
        private string _address;
        /// <summary>
        /// Set at construction, so the first unforced low-priority check waits 1000 ms.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        private const int _lowPriorityTimeIntervalInMs = 1000;

        /// <summary>
        /// Shared by every instance and built lazily on the first HasChanges call. Both nested
        /// priority classes in this file declare no fields.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;
        protected KissNetHelper.PriorityFilesEmptyClass highPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();
        protected KissNetHelper.PriorityFilesEmptyClass lowPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();

        public KissNetDetector(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        #region Class Variables

        public string Address
        {
            get
            {
                // A blank cached address is read again from storage on each access.
                if (String.IsNullOrWhiteSpace(_address))
                    _address = ReadText("Address", "");
                return _address;
            }
            set
            {
                _address = value;
                WriteText("Address", value);
            }
        }

        public Int32 Channel
        {
            get
            {
                if (_channel == int.MinValue)
                    _channel = ReadIntegerText("Address_Channel", 1);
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
            // Read fresh each time in the given format; the default is DateTime.MinValue.
            get { return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
            set { WriteDateTimeText("HeartBeat", value); }
        }

        #endregion

        #region Instantiation

        /// <summary>
        /// Reuses the last existing detector with the same address (ignoring case) and channel, or
        /// creates a new node with the first free name suffix. The addressing, description and
        /// floor are rewritten in both cases.
        /// </summary>
        public static KissNetDetector InstantiateDetector(string houseBaseRoot, string deviceAddress, string address,
            Int32 channel, string floor, string description = "", string room = "")
        {
            KissNetDetector cloudDetector = null;

            // If this detector already exists, modify it, else create it
            var detectors = KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindDetectors(new HBRoot(houseBaseRoot), interfaceName, deviceAddress));
            foreach (var d in detectors)
                if (String.Equals(address, d.Address, StringComparison.CurrentCultureIgnoreCase) && channel == d.Channel)
                    cloudDetector = d;

            var manProdDevInfo = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (cloudDetector == null)
            {
                var name = manProdDevInfo.ProductId + "_detector_" + manProdDevInfo.DeviceId;
                // Starts at 1 and is pre-incremented, so extra names end in "_2", "_3", and so on.
                int i = 1;
                cloudDetector = new KissNetDetector(Path.Combine(houseBaseRoot, "Sensors", "Detectors", name));
                while (cloudDetector.Exists())
                    cloudDetector = new KissNetDetector(Path.Combine(houseBaseRoot, "Sensors", "Detectors", name + "_" + (++i)));
                // The new node goes through CreateKissNetDevice before the template is copied, and
                // the returned object is used from here on.
                cloudDetector = (KissNetDetector)KissNetHelper.CreateKissNetDevice(cloudDetector, deviceAddress);
                InstantiateFromTemplate(Path.Combine(TemplatesRoot, "Cloud.Detector"),
                    cloudDetector.HouseBasePath);
                // The position depends on the suffix counter rather than the channel. A free first
                // name (i=1) gives 160px, i=3 gives 210px, and from i=15 onward the value is
                // capped at 500px.
                cloudDetector.WriteText("PosX", (Math.Min(135 + (i)*25, 500)) + "px");
                // The device id hash puts the position between 70 and 169 px.
                int posY = 70 + (Math.Abs(manProdDevInfo.DeviceId.GetHashCode())%100);
                cloudDetector.WriteText("PosY", posY + "px");
            }

            // Also applied to existing detectors, so a reused node takes the current addressing.
            cloudDetector.DeviceAddress = deviceAddress;
            cloudDetector.Address = address;
            cloudDetector.Channel = channel;
            // A given description is replaced by its language mapping when one exists.
            if (!String.IsNullOrWhiteSpace(description))
                cloudDetector.Description = LanguageHelper.MapLanguageText(description) != null
                    ? LanguageHelper.MapLanguageText(description).ToString()
                    : description;
            else
            {
                // With no description, the cloud device description is used, falling back to the
                // product id.
                HBCloudDevice cloudDevice = new HBCloudDevice(houseBaseRoot, deviceAddress);
                cloudDetector.UpdateDescription(cloudDevice.Exists() ? cloudDevice.Description : "",
                    manProdDevInfo.ProductId);
            }
            cloudDetector.WriteText("PosP", floor);
            if (!String.IsNullOrWhiteSpace(room))
                cloudDetector.PosRoom = room;
            return cloudDetector;
        }

        /// <summary>
        /// Uses productId when the description is empty, and adds the channel only above 1. For
        /// example, channel 3 with "Door" gives "Detektor 3 Door".
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            var desc = description;
            if (String.IsNullOrEmpty(description))
                desc = productId;
            Description = "Detektor " + desc;
            if (Channel > 1)
                Description = "Detektor " + Channel + " " + desc;
        }

        #endregion

        #region Overrides of KissNetDevice

        /// <summary>
        /// Event telegrams must match this address (case-sensitive) and channel unless doNotCheck
        /// is set. Nothing is processed until the node exists.
        /// </summary>
        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {
            var resultTelegrams = new KissNetTelegrams();

            if ((telegram as KissNetEventTelegram) != null && !doNotCheck)
            {
                if (!String.Equals(telegram.AddressFrom, Address, StringComparison.InvariantCulture) ||
                    ((KissNetEventTelegram) telegram).Channel != Channel)
                    return resultTelegrams;
            }

            // If instance not exists, don't process any telegram - this must be created before
            if (!Exists())
                return resultTelegrams;

            // Only detector change telegrams re-enable the detector and update its state. Other
            // telegrams go straight to the subclass hook.
            if (telegram is KissNetEventDetectorChange)
            {
                var detectorChange = (KissNetEventDetectorChange) telegram;

                // Switch reset to active
                if (Disabled)
                    Disabled = false;

                LogAction("Detector change received [" + detectorChange.AddressFrom + "." +
                          detectorChange.Channel + "] -> " + detectorChange.State);

                // The script runs on every change telegram, even when the state is the same as
                // before. A true state runs "Prg_On" if PrgOn is non-blank, and a false state runs
                // "Prg_Off" if PrgOff is non-blank.
                ActValue = detectorChange.State;
                if (ActValue && !String.IsNullOrWhiteSpace(PrgOn))
                    ScriptRunnerHelper.RunScript(this, "Prg_On", this);
                else if (!ActValue && !String.IsNullOrWhiteSpace(PrgOff))
                    ScriptRunnerHelper.RunScript(this, "Prg_Off", this);
            }

            // The subclass result is added for every telegram that reaches this point.
            resultTelegrams.Add(ProcessSpecificTelegram(telegram));

            return resultTelegrams;
        }

        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            return new KissNetTelegrams();
        }

        /// <summary>
        /// Checks the high-priority files on every call. The low-priority files are checked only
        /// when forced, or when more than 1000 ms have passed, and the timer restarts on each such
        /// check.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = KissNetHelper.GetAllFieldsFromClass(highPriorityFiles, null);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles, null);

            // High priority (every time) checks
            foreach (var file in ListHighPriorityFiles)
                if (HasFileChanged(file, ".txt", listOfFileChanges))
                    return true;

            // Low priority every 1000ms checks
            if (forceNoPriorityCheck ||
                (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;

                foreach (var file in ListLowPriorityFiles)
                    if (HasFileChanged(file, ".txt", listOfFileChanges))
                        return true;
            }

            return false;
        }

        /// <summary>
        /// Returns an empty collection when the node is missing or disabled. Otherwise only the
        /// subclass hook can add telegrams.
        /// </summary>
        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            KissNetTelegrams resultTelegrams = new KissNetTelegrams();

            // Don't process any telegram if not enabled
            if (!Exists() || Disabled)
                return resultTelegrams;

            // Nothing to check

            CheckForSpecificChanges(resultTelegrams, forceAll);

            return resultTelegrams;
        }

        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
        }

        #endregion

        #region Finding in HouseBase

        /// <summary>
        /// Returns an empty list for a null or missing root. Unlike the dimmer search, there is no
        /// type filter. Matches are converted through CreateKissNetDevice and filtered by address
        /// and channel.
        /// </summary>
        public static List<KissNetDetector> FindDetectors(HBRoot hbRoot, string interfaceName, string deviceAddress = "",
            string address = "", Int32 channel = -1)
        {
            if (hbRoot == null || !hbRoot.Exists())
                return new List<KissNetDetector>();

            List<KissNetDetector> foundDetectors = new List<KissNetDetector>();
            var detectors = HBDetector.FindAll(hbRoot.HouseBasePath);
            foreach (var detector in detectors)
            {
                if (KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, detector))
                {
                    var foundDetector = (KissNetDetector) KissNetHelper.CreateKissNetDevice(detector, detector.DeviceAddress);
                    if (foundDetector != null && KissNetHelper.CheckAddressAndChannel(address, channel, foundDetector))
                        foundDetectors.Add(foundDetector);
                }
            }
            return foundDetectors;
        }

        /// <summary>
        /// Scans the Sensors\Detectors subnodes of each HouseBase. Every node whose Interface
        /// matches a KissNet interface, ignoring case, is paired with the text after the path's
        /// last backslash.
        /// </summary>
        public static List<KeyValuePair<KissNetDetector, string>> FindDetectors(List<string> houseBases)
        {
            List<KeyValuePair<KissNetDetector, string>> foundCloudDetectors = new List<KeyValuePair<KissNetDetector, string>>();
            foreach (var hb in houseBases)
            {
                var detectorsNode = new HBNode(Path.Combine(hb, "Sensors", "Detectors"));
                foreach (var ele in detectorsNode.SubNodes)
                {
                    string _interface = ele.ReadText("Interface", "");
                    if (KissNetHelper.GetListOfKissNetInterfaces().Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        var detector = new KissNetDetector(ele.HouseBasePath);
                        foundCloudDetectors.Add(new KeyValuePair<KissNetDetector, string>(detector, hb.Substring(hb.LastIndexOf(@"\") + 1)));
                    }
                }
            }
            return foundCloudDetectors;
        }

        #endregion

        #region Chached cloud detectors

        /// <summary>
        /// Cache entry typed as CloudDetector that keeps the detector object.
        /// </summary>
        public class MemoryCloudDetector : KissNetHelper.MemoryCloudDevice
        {
            public MemoryCloudDetector()
            {
                Type = HouseBaseType.CloudDetector;
            }
            public KissNetDetector CloudDetector { get; set; }
        }

        /// <summary>
        /// Declares no file names, so no high-priority files are watched here.
        /// </summary>
        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public HighPriorityFiles()
            {
            }
        }

        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public LowPriorityFiles()
            {
            }
        }

        /// <summary>
        /// One entry per detector found. HouseBaseGuid is the last path segment.
        /// </summary>
        public static List<MemoryCloudDetector> CachedList(List<string> houseBases)
        {
            var cloudDetectors = new List<MemoryCloudDetector>();
            var foundCloudDetectors = FindDetectors(houseBases);
            foreach (var keyValuePair in foundCloudDetectors)
                cloudDetectors.Add(new MemoryCloudDetector
                {
                    DeviceAddress = keyValuePair.Key.DeviceAddress,
                    CloudDetector = keyValuePair.Key,
                    HouseBaseGuid = keyValuePair.Value
                });
            return cloudDetectors;
        }

        #endregion

        #region Interface (KissNetDevice) implementation

        /// <summary>
        /// The interface members pass straight through to the inherited HouseBase properties.
        /// </summary>
        string IKissNetDevice.Description
        {
            get { return Description; }
            set { Description = value; }
        }

        string IKissNetDevice.DeviceAddress
        {
            get { return DeviceAddress; }
            set { DeviceAddress = value; }
        }

        string IKissNetDevice.HouseBasePath
        {
            get { return HouseBasePath; }
        }

        string IKissNetDevice.PosP
        {
            get { return PosP; }
            set { PosP = value; }
        }

        string IKissNetDevice.PosRoom
        {
            get { return PosRoom; }
            set { PosRoom = value; }
        }

        bool IKissNetDevice.Exists()
        {
            return Exists();
        }

        #endregion
    }
}
