/*
 * Binds tunable-white dimmer nodes under a house's Actors\Dimmer folder to KissNet
 * address-and-channel endpoints and keeps brightness and colour temperature in step in both
 * directions. ProcessTelegram turns incoming tunable-white or colour events into ProcValue and
 * ProcTemperature. When these differ from ActValue and ActTemperature, it updates the Act values
 * and runs the node's Prg script. CheckForChanges works the other way: when Proc and Act differ,
 * it copies Proc into Act, clamps the temperature and returns one set command. Brightness is held
 * as 0–255 internally and sent as a 0–1 float.
 */
using KissNetData.Command;
using KissNetData;
using HouseBaseData;
using KissNetData.Event;
using KissNetDevice.Helper;
using HouseBaseData.Actors;
using System.Collections;
using System.Collections.Generic;
using System;
using System.Linq;

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    public class KissNetTunableWhiteDimmer : HBDimmer, IKissNetDevice
    {
        public KissNetTunableWhiteDimmer(string houseBasePath) : base(houseBasePath)
        {
            // Replaces the field-initialised empty objects so that HasChanges builds its cached
            // lists from these nested types on its first call.
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public HighPriorityFiles() { }
            /// <summary>
            /// These four names match the Proc and Act members this class reads and writes;
            /// HasChanges derives its unthrottled list from this object.
            /// </summary>
            public static string ProcValue = "ProcValue";
            public static string ActValue = "ActValue";
            public static string ProcTemperature = "ProcTemperature";
            public static string ActTemperature = "ActTemperature";
        }
        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass { public LowPriorityFiles() { } }

        #region properties for interface
        public string Address
        {
            get
            {
                // Cached only once non-blank; a blank entry is read again on every get.
                if (string.IsNullOrWhiteSpace(_address)) _address = base.ReadText("Address", "", false);
                return _address;
            }
            set
            {
                _address = value;
                base.WriteText("Address", value, false);
            }
        }

        public int Channel
        {
            get
            {
                // Int32.MinValue means the channel has not been read yet; the fallback is 1.
                if (_channel == Int32.MinValue) _channel = base.ReadIntegerText("Address_Channel", 1);
                return _channel;
            }
            set
            {
                _channel = value;
                base.WriteText("Address_Channel", value.ToString(), false);
            }
        }

        public DateTime HeartBeat
        {
            // Read on every get, with DateTime.MinValue as the fallback.
            get { return ReadDateTimeText("HeartBeat", DateTime.MinValue); }
            set { WriteDateTimeText("HeartBeat", value, false); }
        }
        #endregion properties for interface

        /// <summary>
        /// Follows the same find-or-create flow as the switch, but new nodes go under
        /// Actors\Dimmer, are built from the Cloud.TunableWhiteDimmer template and are not passed
        /// through CreateKissNetDevice.
        /// </summary>
        public static KissNetTunableWhiteDimmer InstantiateDimmer(string houseBaseRoot, string deviceAddress, string address, int channel,
                                                                  string floor, string description = "", string room = "")
        {
            KissNetTunableWhiteDimmer cloudDimmer = null;
            List<KissNetTunableWhiteDimmer> listAll = KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindDimmers(new HBRoot(houseBaseRoot), interfaceName, deviceAddress)).ToList();
            // Among matches on address (case-insensitive) and channel, the last one found is used.
            foreach (KissNetTunableWhiteDimmer sw in listAll) if ((String.Equals(address, sw.Address, StringComparison.CurrentCultureIgnoreCase) == true) && (channel == sw.Channel)) cloudDimmer = sw;      // device found

            KissNetHelper.ManufacturerAndDeviceInfo info = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (cloudDimmer == null)
            {
                // With ProductId P and DeviceId D the candidates are P_tunableWhiteDimmer_D, then
                // _2, _3 and so on until a free path is found.
                string nameInternal = $"{info.ProductId}_tunableWhiteDimmer_{info.DeviceId}";
                int index = 1;
                cloudDimmer = new KissNetTunableWhiteDimmer(System.IO.Path.Combine(houseBaseRoot, "Actors", "Dimmer", nameInternal));
                while (cloudDimmer.Exists()) cloudDimmer = new KissNetTunableWhiteDimmer(System.IO.Path.Combine(houseBaseRoot, "Actors", "Dimmer", (nameInternal + "_" + (++index))));

                HBNode.InstantiateFromTemplate(System.IO.Path.Combine(HBNode.TemplatesRoot, "Cloud.TunableWhiteDimmer"), cloudDimmer.HouseBasePath);
                // PosX grows by 65px per channel and is capped at 500px: channel 2 gives 195px,
                // and channel 7 would give 520 but is capped to 500. PosY falls between 70px and
                // 169px.
                cloudDimmer.WriteText("PosX", Math.Min((channel + 1) * 65, 500) + "px", false);
                cloudDimmer.WriteText("PosY", (70 + (Math.Abs(info.DeviceId.GetHashCode()) % 100)) + "px", false);
            }
            cloudDimmer.DeviceAddress = deviceAddress;
            cloudDimmer.Address = address;
            cloudDimmer.Channel = channel;
            // A given description goes through the language mapping, and the raw text is kept on
            // null. Otherwise the cloud device's description, or an empty string, is handed to
            // UpdateDescription.
            if (!String.IsNullOrWhiteSpace(description))
                cloudDimmer.Description = InterfacesAndClasses2.Helper.LanguageHelper.MapLanguageText(description) != null ?
                          InterfacesAndClasses2.Helper.LanguageHelper.MapLanguageText(description).ToString() : description;
            else
            {
                HouseBaseData.Controls.Devices.HBCloudDevice device = new HouseBaseData.Controls.Devices.HBCloudDevice(houseBaseRoot, deviceAddress);
                cloudDimmer.UpdateDescription(device.Exists() == true ? device.Description : "", info.ProductId);
            }
            cloudDimmer.WriteText("PosP", floor, false);
            if (!String.IsNullOrWhiteSpace(room)) cloudDimmer.PosRoom = room;

            return cloudDimmer;
        }

        /// <summary>
        /// Example: description "" with productId "X" gives "Dimmer 2 X" on channel 2 and "Dimmer
        /// X" on channel 1.
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            string descriptionUsed = description;
            if (String.IsNullOrEmpty(description)) descriptionUsed = productId;

            if (Channel > 1) Description = "Dimmer " + Channel.ToString() + " " + descriptionUsed;
            else Description = "Dimmer " + descriptionUsed;
        }

        /// <returns>telegram answers to send</returns>
        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {
            KissNetTelegrams telegrams = new KissNetTelegrams();

            // Event telegrams from another address or channel are ignored unless doNotCheck is
            // set; non-event telegrams are never filtered here.
            if (telegram is KissNetEventTelegram)
                if (doNotCheck == false)
                    if (String.Equals(((KissNetEventTelegram)telegram).AddressFrom, Address, StringComparison.CurrentCultureIgnoreCase) == false ||
                        ((KissNetEventTelegram)telegram).Channel != Channel) return telegrams;

            if (Exists() == false) return telegrams;
            // Any accepted telegram re-enables a disabled dimmer, even one that changes nothing.
            if (this.Disabled == true) Disabled = false;

            bool changed = false;

            // Telegrams of any other type skip both branches and go straight to the subclass hook.
            if (telegram is KissNetEventTunableWhiteDimmerChange tunWhiteDimChangeEvent)
            {
                LogAction($"TunableWhiteDimmer change received [{tunWhiteDimChangeEvent.AddressFrom}.{tunWhiteDimChangeEvent.Channel}] -> value({tunWhiteDimChangeEvent.Value}) temp({tunWhiteDimChangeEvent.Temp})");

                // Brightness arrives as a fraction: 0.5 × 255 = 127.5 rounds away from zero to
                // 128. Values outside 0–1 are clamped, so 1.2 gives 306, which becomes 255.
                int newValueInt = (int)Math.Round(tunWhiteDimChangeEvent.Value * 255f, 0, MidpointRounding.AwayFromZero);
                if (newValueInt > 255) newValueInt = 255;
                if (newValueInt < 0) newValueInt = 0;
                // Proc values are written on every event, even an unchanged one, so afterwards
                // Proc equals Act and CheckForChanges sends nothing back for an incoming event.
                int newValueMapped = ProcValue = newValueInt;
                int newTempMapped = ProcTemperature = tunWhiteDimChangeEvent.Temp;

                if (ActValue != newValueMapped || ActTemperature != newTempMapped)
                {
                    // LastOnValue keeps the last non-zero brightness, so an off event leaves it
                    // untouched.
                    if (newValueMapped > 0) LastOnValue = newValueMapped;
                    ActValue = newValueMapped;
                    ActTemperature = newTempMapped;
                    changed = true;
                }
            }
            else if (telegram is KissNetEventColorDimmerChange colorDimmerChangeEvent)
            {
                // Colour events are used only when they carry a positive temperature; V is scaled
                // and clamped like the tunable-white value.
                if (colorDimmerChangeEvent.Temp > 0)
                {
                    LogAction($"TunableWhiteDimmer over colorEvent change received [{colorDimmerChangeEvent.AddressFrom}.{colorDimmerChangeEvent.Channel}] -> value({colorDimmerChangeEvent.V}) temp({colorDimmerChangeEvent.Temp})");

                    int newValueInt = (int)Math.Round(colorDimmerChangeEvent.V * 255f, 0, MidpointRounding.AwayFromZero);
                    if (newValueInt > 255) newValueInt = 255;
                    if (newValueInt < 0) newValueInt = 0;
                    int newValueMapped = ProcValue = newValueInt;
                    int newTempMapped = ProcTemperature = colorDimmerChangeEvent.Temp; ;

                    if (ActValue != newValueMapped || ActTemperature != newTempMapped)
                    {
                        if (newValueMapped > 0) LastOnValue = newValueMapped;
                        ActValue = newValueMapped;
                        ActTemperature = newTempMapped;
                        changed = true;
                    }
                }
            }
            // The script runs once, after the Act values are final, because ExecutePrg reads
            // ActValue.
            if (changed) ExecutePrg();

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
            // Built once from the first caller's priority objects and then shared by every
            // instance of this class and its subclasses.
            if (ListHighPriorityFiles == null) ListHighPriorityFiles = KissNetHelper.GetAllFieldsFromClass(highPriorityFiles, null);
            if (ListLowPriorityFiles == null) ListLowPriorityFiles = KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles, null);

            // High-priority entries are checked on every call.
            foreach (string field in ListHighPriorityFiles)
                if (HasFileChanged(field, ".txt", listOfFileChanges) == true) return true;
            // Low-priority entries are checked at most about once per second unless forced; the
            // timestamp is updated before the loop, so an early return still counts.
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
            if (Exists() == false) return telegrams;
            // A missing or disabled node produces no commands and skips the subclass hook too.
            if (Disabled == true) return telegrams;
            int newLevelReal = ProcValue, newTempReal = ProcTemperature;
            // Only a difference between Proc and Act produces a command. Events processed by
            // ProcessTelegram leave the two equal, so they are not echoed back.
            if (newLevelReal != ActValue || newTempReal != ActTemperature)
            {
                // LastOnValue is updated only for a non-zero level.
                if (newLevelReal > 0) LastOnValue = newLevelReal;
                ActValue = newLevelReal;
                // The temperature is clamped to MinTemperature..MaxTemperature, and the clamped
                // value is written back into ProcTemperature so the next call finds Proc equal to
                // Act. Brightness is not clamped here.
                if (newTempReal < MinTemperature) { newTempReal = MinTemperature; ProcTemperature = MinTemperature; }
                else if (newTempReal > MaxTemperature) { newTempReal = MaxTemperature; ProcTemperature = MaxTemperature; }
                ActTemperature = newTempReal;
                LogAction($"TunableWhiteDimmer change on HouseBase [{Address}.{Channel}] -> value({newLevelReal}) temp({newTempReal})");
                // ActValue is set before this call because the script receives it.
                ExecutePrg();

                // For example, level 128 is sent as 128 / 255 ≈ 0.502.
                float newLevelFloat = ((float)newLevelReal) / 255f;
                // Only the presence of a UseCtOverColorCommand entry decides whether the colour
                // dimmer command is sent instead of the tunable-white one; both carry the same
                // temperature and level.
                if (ExistsText("UseCtOverColorCommand"))
                    telegrams.Add(new KissNetCommandColorDimmerSet(GlobalParameters.CloudAddress, Address, Channel, newTempReal, newLevelFloat));
                else
                    telegrams.Add(new KissNetCommandTunableWhiteDimmerSet(GlobalParameters.CloudAddress, Address, Channel, newTempReal, newLevelFloat));

            }
            // The subclass hook runs whether or not a command was added.
            CheckForSpecificChanges(telegrams, forceAll);
            return telegrams;
        }
        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
        }

        /// <summary>
        /// Runs the script stored under Prg only when that entry is non-blank, passing this dimmer
        /// and the current ActValue as a float, with every other argument null.
        /// </summary>
        protected void ExecutePrg()
        {
            float val = ActValue;

            string prgName = "Prg";
            if (!string.IsNullOrWhiteSpace(ReadText(prgName, "", false)))
                ScriptRunnerHelper.RunScript(this, prgName, this, null, val, null, null, null, null, null, null, null, null, null);
        }


        /// <summary>
        /// Only dimmers whose ColorChanger is TunableWhite are considered. The created device is cast, so
        /// it must be a KissNetTunableWhiteDimmer.
        /// </summary>
        public static List<KissNetTunableWhiteDimmer> FindDimmers(HBRoot hbRoot, string interfaceName, string deviceAddress = "", string address = "", int channel = -1)
        {
            // A null or missing root gives an empty list.
            if (hbRoot == null) return new List<KissNetTunableWhiteDimmer>();
            if (hbRoot.Exists() == false) return new List<KissNetTunableWhiteDimmer>();

            List<KissNetTunableWhiteDimmer> coll = new List<KissNetTunableWhiteDimmer>();
            List<HBDimmer> all = HBDimmer.FindAll(hbRoot.HouseBasePath);
            // Dimmers whose ColorChanger is not TunableWhite are skipped before the interface,
            // device address, address and channel checks.
            foreach (HBDimmer hbr in all)
                if (hbr.ColorChanger == HBDimmer.ColorType.TunableWhite)
                    if (KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, hbr) == true)
                    {
                        KissNetTunableWhiteDimmer kissNetDimmer = (KissNetTunableWhiteDimmer)KissNetHelper.CreateKissNetDevice(hbr, hbr.DeviceAddress);
                        if (kissNetDimmer != null)
                            if (KissNetHelper.CheckAddressAndChannel(address, channel, kissNetDimmer) == true)
                                coll.Add(kissNetDimmer);
                    }
            return coll;
        }
        /// <summary>
        /// Lists every TunableWhite dimmer of a known interface under Actors\Dimmer. Each
        /// result is paired with the last backslash part of the house path.
        /// </summary>
        public static List<KeyValuePair<KissNetTunableWhiteDimmer, string>> FindDimmers(List<string> houseBases)
        {
            List<KeyValuePair<KissNetTunableWhiteDimmer, string>> listFoundDevices = new List<KeyValuePair<KissNetTunableWhiteDimmer, string>>();
            foreach (string house in houseBases)
            {
                // Unlike the HBRoot overload, this reads each node's Interface entry directly,
                // builds the dimmer with its constructor, and tests ColorChanger only after the
                // interface matches.
                HBNode sensors = new HBNode(System.IO.Path.Combine(house, "Actors", "Dimmer"));
                foreach (HBNode hbr in sensors.SubNodes)
                {
                    string _interface = hbr.ReadText("Interface", "");
                    if (KissNetHelper.GetListOfKissNetInterfaces().Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        KissNetTunableWhiteDimmer sw = new KissNetTunableWhiteDimmer(hbr.HouseBasePath);
                        if (sw.ColorChanger != HBDimmer.ColorType.TunableWhite) continue;
                        // The label is the text after the last backslash of the house path, so
                        // "C:\Houses\Home" gives "Home"; with no backslash the whole string is
                        // used.
                        listFoundDevices.Add(new KeyValuePair<KissNetTunableWhiteDimmer, string>(sw, house.Substring(house.LastIndexOf("\\") + 1)));
                    }
                }
            }
            return listFoundDevices;
        }
        public static List<MemoryCloudDimmer> CachedList(List<string> houseBases)
        {
            List<MemoryCloudDimmer> memoryCloudDimmer = new List<MemoryCloudDimmer>();
            var foundDevices = FindDimmers(houseBases);
            // Each record holds the dimmer, its device address read once here, and the house
            // label.
            foreach (var dimmer in foundDevices) memoryCloudDimmer.Add(new MemoryCloudDimmer()
            { DeviceAddress = dimmer.Key.DeviceAddress, CloudDimmer = dimmer.Key, HouseBaseGuid = dimmer.Value });
            return memoryCloudDimmer;
        }
        public class MemoryCloudDimmer : KissNetHelper.MemoryCloudDevice
        {
            public KissNetTunableWhiteDimmer CloudDimmer { get; set; }
            public MemoryCloudDimmer()
            {
                // Every record built through this constructor is tagged as a tunable-white dimmer.
                Type = HouseBaseData.Enum.HouseBaseType.TunableWhiteDimmer;
            }
        }
        private string _address = null;
        private int _channel = Int32.MinValue;



        #region IKissNetDevice implementation
        /// <summary>
        /// These explicit members forward to the HBDimmer base, so IKissNetDevice callers see the
        /// same stored values.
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
