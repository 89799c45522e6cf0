/*
 * Maps switch nodes stored under a house's Sensors\Switch folder onto KissNet address-and-channel
 * endpoints. InstantiateSwitch finds or creates such a node and writes its address, channel,
 * description and position. FindSwitches and FindSwitchs locate existing nodes, and CachedList
 * wraps the latter's results into memory records. ProcessTelegram drops event telegrams meant for
 * another address or channel and passes the rest to ProcessSpecificTelegram, while CheckForChanges
 * passes to CheckForSpecificChanges; both hooks do nothing here and are meant for subclasses.
 * HasChanges polls file changes using priority lists cached in static fields.
 */
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Sensors;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;
using KissNetDevice.Helper;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    public class KissNetSwitch : HBSwitch, IKissNetDevice
    {
        public KissNetSwitch(string houseBasePath) : base(houseBasePath)
        {
            // Replaces the empty priority objects set by the field initialisers with this class's
            // nested types, because HasChanges builds its cached lists from these objects on its
            // first call.
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }
        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public HighPriorityFiles()
            {
            }
        }
        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass { public LowPriorityFiles() { } }


        #region properties for interface
        public string Address
        {
            get
            {
                // The address is cached only once it is non-blank, so a blank or missing entry is
                // read again on every get.
                if (String.IsNullOrWhiteSpace(_address)) _address = ReadText("Address", "", false);
                return _address;
            }
            set
            {
                _address = value;
                WriteText("Address", value, false);
            }
        }

        public int Channel
        {
            get
            {
                // Int32.MinValue marks a channel that has not been read yet; the stored entry
                // falls back to 1 and is then cached.
                if (_channel == Int32.MinValue) _channel = ReadIntegerText("Address_Channel", 1);
                return _channel;
            }
            set
            {
                _channel = value;
                WriteText("Address_Channel", value.ToString(), false);
            }
        }

        public DateTime HeartBeat
        {
            // Not cached: each get reads the stored entry, with DateTime.MinValue as the fallback.
            get { return ReadDateTimeText("HeartBeat", DateTime.MinValue); }
            set { WriteDateTimeText("HeartBeat", value, false); }
        }
        #endregion properties for interface


        public static KissNetSwitch InstantiateSwitch(string houseBaseRoot, string deviceAddress, string address, int channel,
                                                      string floor, string description = "", string room = "")
        {
            KissNetSwitch cloudSwitch = null;
            // Gathers switches for this device address from every known KissNet interface; if
            // several match the address (case-insensitive) and channel, the loop keeps the last
            // one.
            List<KissNetSwitch> listAll = KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindSwitches(new HBRoot(houseBaseRoot), interfaceName, deviceAddress)).ToList();
            foreach (KissNetSwitch sw in listAll) if ((String.Equals(address, sw.Address, StringComparison.CurrentCultureIgnoreCase) == true) && (channel == sw.Channel)) cloudSwitch = sw;      // device found

            KissNetHelper.ManufacturerAndDeviceInfo info = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (cloudSwitch == null)
            {
                // With ProductId P and DeviceId D the first candidate is P_switch_D, then
                // P_switch_D_2, P_switch_D_3 and so on until a path that does not exist; index
                // starts at 1, so the first suffix is 2.
                string nameInternal = $"{info.ProductId}_switch_{info.DeviceId}";
                int index = 1;
                cloudSwitch = new KissNetSwitch(System.IO.Path.Combine(houseBaseRoot, "Sensors", "Switch", nameInternal));
                while (cloudSwitch.Exists()) cloudSwitch = new KissNetSwitch(System.IO.Path.Combine(houseBaseRoot, "Sensors", "Switch", (nameInternal + "_" + (++index))));

                // The cast requires the helper to return a KissNetSwitch for this node.
                cloudSwitch = (KissNetSwitch)KissNetHelper.CreateKissNetDevice(cloudSwitch, deviceAddress);

                // The template is copied into the chosen path before the position entries are
                // written.
                HBNode.InstantiateFromTemplate(System.IO.Path.Combine(HBNode.TemplatesRoot, "Cloud.Switch"), cloudSwitch.HouseBasePath);
                cloudSwitch.WriteText("PosX", "40px", false);
                // PosY always lies between 70px and 169px and is derived from the device id's
                // hash; for example a hash of -1234 gives 70 + 34 = 104px.
                cloudSwitch.WriteText("PosY", (70 + (Math.Abs(info.DeviceId.GetHashCode()) % 100)) + "px", false);
            }
            // These values are written for existing switches too, so a repeated call updates a
            // found node in place.
            cloudSwitch.DeviceAddress = deviceAddress;
            cloudSwitch.Address = address;
            // The channel is stored as passed in.
            cloudSwitch.Channel = channel;
            // A given description goes through the language mapping, which is called twice, and
            // the raw text is kept when the mapping returns null. Without one, the cloud device's
            // stored description is used if that device exists, or else an empty string, which
            // UpdateDescription replaces with the product id.
            if (!String.IsNullOrWhiteSpace(description))
                cloudSwitch.Description = InterfacesAndClasses2.Helper.LanguageHelper.MapLanguageText(description) != null ?
                    InterfacesAndClasses2.Helper.LanguageHelper.MapLanguageText(description).ToString() : description;
            else
            {
                HouseBaseData.Controls.Devices.HBCloudDevice device = new HouseBaseData.Controls.Devices.HBCloudDevice(houseBaseRoot, deviceAddress);
                cloudSwitch.UpdateDescription(device.Exists() == true ? device.Description : "", info.ProductId);
            }

            cloudSwitch.WriteText("PosP", floor, false);
            // A blank room leaves the stored room unchanged, while the floor is always written.
            if (!String.IsNullOrWhiteSpace(room)) cloudSwitch.PosRoom = room;

            return cloudSwitch;
        }

        /// <summary>
        /// Example: description "" with productId "X" gives "Cello X" on channel 1 or lower and
        /// "Cello 3 X" on channel 3. Only a null or empty description falls back, so whitespace is
        /// kept as it is.
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            string descriptionUsed = description;
            if (String.IsNullOrEmpty(description)) descriptionUsed = productId;

            Description = "Cello " + descriptionUsed;
            if (Channel > 1) Description = "Cello " + Channel.ToString() + " " + descriptionUsed;
        }

        /// <returns>telegram answers to send</returns>
        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {
            KissNetTelegrams telegrams = new KissNetTelegrams();

            // Only event telegrams are filtered: a sender address (case-insensitive) or channel
            // that differs yields an empty result. Other telegram types, and calls with
            // doNotCheck, skip this test.
            if (telegram is KissNetEventTelegram)
                if (doNotCheck == false)
                    if (String.Equals(((KissNetEventTelegram)telegram).AddressFrom, Address, StringComparison.CurrentCultureIgnoreCase) == false ||
                        ((KissNetEventTelegram)telegram).Channel != Channel) return telegrams;

            if (Exists() == false) return telegrams;

            // The subclass hook's answers are added to the returned collection; here they are
            // always empty.
            telegrams.Add(ProcessSpecificTelegram(telegram));
            return telegrams;
        }
        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            KissNetTelegrams telegrams = new KissNetTelegrams();
            return telegrams;
        }


        #region HasChanges and SendChanges handling
        protected static HashSet<string> ListHighPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityFiles = null;
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // Both lists are built once, from whichever instance calls first, and then reused by
            // every instance of this class and its subclasses, because static fields belong to the
            // declaring class.
            if (ListHighPriorityFiles == null) ListHighPriorityFiles = KissNetHelper.GetAllFieldsFromClass(highPriorityFiles, null);
            if (ListLowPriorityFiles == null) ListLowPriorityFiles = KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles, null);

            // High-priority files are checked on every call, and the first change found returns
            // true.
            foreach (string field in ListHighPriorityFiles)
                if (HasFileChanged(field, ".txt", listOfFileChanges) == true) return true;

            // Low-priority files are checked at most about once per second unless forced. The
            // timestamp is set before the loop, so an early return still counts as a check.
            // Because it starts at construction time, an unforced check runs only once the object
            // is more than a second old.
            if (forceNoPriorityCheck || ((DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs))
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string field in ListLowPriorityFiles)
                    if (HasFileChanged(field, ".txt", listOfFileChanges) == true) return true;
            }

            return false;
        }
        private const int _lowPriorityTimeIntervalInMs = 1000;
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;


        protected KissNetHelper.PriorityFilesEmptyClass highPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();
        protected KissNetHelper.PriorityFilesEmptyClass lowPriorityFiles = new KissNetHelper.PriorityFilesEmptyClass();
        #endregion


        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            KissNetTelegrams telegrams = new KissNetTelegrams();
            // A missing or disabled node produces no commands.
            if (Exists() == false) return telegrams;
            if (Disabled == true) return telegrams;

            CheckForSpecificChanges(telegrams, forceAll);
            return telegrams;
        }
        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
        }

        /// <summary>
        /// Any value other than Short, Long or Xlong maps to "None".
        /// </summary>
        protected static string ConvertClickModeToString(KissNetData.Enums.SwitchClickMode clickMode)
        {
            string telegramModeString = "None";
            switch (clickMode)
            {
                case KissNetData.Enums.SwitchClickMode.Short: telegramModeString = "Short"; break;
                case KissNetData.Enums.SwitchClickMode.Long: telegramModeString = "Long"; break;
                case KissNetData.Enums.SwitchClickMode.Xlong: telegramModeString = "Xlong"; break;
            }
            return telegramModeString;
        }


        /// <summary>
        /// A null or missing root gives an empty list. Each switch is matched on interface and
        /// device address, converted through CreateKissNetDevice with null results skipped, then
        /// matched on address and channel. The cast throws if the helper returns a different
        /// non-null type.
        /// </summary>
        public static List<KissNetSwitch> FindSwitches(HBRoot hbRoot, string interfaceName,
                                                       string deviceAddress = "", string address = "", int channel = -1)
        {
            if (hbRoot == null) return new List<KissNetSwitch>();
            if (hbRoot.Exists() == false) return new List<KissNetSwitch>();

            List<KissNetSwitch> coll = new List<KissNetSwitch>();
            List<HBSwitch> all = HBSwitch.FindAll(hbRoot.HouseBasePath);
            foreach (HBSwitch hbr in all)
            {
                if (KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, hbr) == true)
                {
                    KissNetSwitch kissNetSwitch = (KissNetSwitch)KissNetHelper.CreateKissNetDevice(hbr, hbr.DeviceAddress);
                    if (kissNetSwitch != null)
                        if (KissNetHelper.CheckAddressAndChannel(address, channel, kissNetSwitch) == true)
                            coll.Add(kissNetSwitch);
                }
            }
            return coll;
        }
        /// <summary>
        /// Unlike FindSwitches, this reads each node's Interface entry directly and constructs the
        /// switch without CreateKissNetDevice. The paired string is the text after the last
        /// backslash, so "C:\Houses\Home" gives "Home"; with no backslash LastIndexOf is -1 and the
        /// whole string is used.
        /// </summary>
        public static List<KeyValuePair<KissNetSwitch, string>> FindSwitchs(List<string> houseBases)
        {
            List<KeyValuePair<KissNetSwitch, string>> switchs = new List<KeyValuePair<KissNetSwitch, string>>();
            foreach (string house in houseBases)
            {
                HBNode sensors = new HBNode(System.IO.Path.Combine(house, "Sensors", "Switch"));
                foreach (HBNode hbr in sensors.SubNodes)
                {
                    string _interface = hbr.ReadText("Interface", "");
                    if (KissNetHelper.GetListOfKissNetInterfaces().Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        KissNetSwitch sw = new KissNetSwitch(hbr.HouseBasePath);
                        switchs.Add(new KeyValuePair<KissNetSwitch, string>(sw, house.Substring(house.LastIndexOf("\\") + 1)));
                    }
                }
            }
            return switchs;
        }
        public static List<MemoryCloudSwitch> CachedList(List<string> houseBases)
        {
            List<MemoryCloudSwitch> memoryCloudSwitches = new List<MemoryCloudSwitch>();
            var foundSwitches = FindSwitchs(houseBases);
            // The device address is read from the switch once here and stored in the record beside
            // the switch and its house label.
            foreach (var swItch in foundSwitches) memoryCloudSwitches.Add(new MemoryCloudSwitch()
            { DeviceAddress = swItch.Key.DeviceAddress, CloudSwitch = swItch.Key, HouseBaseGuid = swItch.Value });
            return memoryCloudSwitches;
        }
        public class MemoryCloudSwitch : KissNetHelper.MemoryCloudDevice
        {
            public KissNetSwitch CloudSwitch { get; set; }
            public MemoryCloudSwitch()
            {
                // Every record built through this constructor is tagged as a switch.
                Type = HouseBaseData.Enum.HouseBaseType.Switch;
            }
        }
        private string _address = null;
        private int _channel = Int32.MinValue;




        #region IKissNetDevice implementation
        /// <summary>
        /// These explicit members forward to the HBSwitch base, so IKissNetDevice callers read and
        /// write the same stored values.
        /// </summary>
        string IKissNetDevice.Description { get => base.Description; set => base.Description = value; }
        string IKissNetDevice.DeviceAddress { get => base.DeviceAddress; set => base.DeviceAddress = value; }
        string IKissNetDevice.HouseBasePath => base.HouseBasePath;
        string IKissNetDevice.PosP { get => base.PosP; set => base.PosP = value; }
        string IKissNetDevice.PosRoom { get => base.PosRoom; set => base.PosRoom = value; }
        bool IKissNetDevice.Exists() => base.Exists();
        #endregion
    }
}
