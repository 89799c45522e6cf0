/*
 * Connects a HouseBase dimmer node to KissNet telegrams in both directions. ProcessTelegram takes
 * dimmer-change events addressed to this dimmer's address and channel, scales them from a 0..1
 * fraction to 0..255, and writes the result to ProcValue and ActValue. CheckForChanges goes the
 * other way: when ProcValue differs from ActValue, it emits a dimmer-set command. Either direction
 * runs the node's "Prg" script when ActValue changes. HasChanges polls the watched files, checking
 * low-priority ones at most about once per interval unless forced, and static helpers find or
 * create dimmer nodes across interfaces and house bases.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Controls.Devices;
using HouseBaseData.Enum;
using InterfacesAndClasses2.Helper;
using KissNetData;
using KissNetData.Command;
using KissNetData.Event;
using KissNetDevice.Helper;

// ReSharper disable CommentTypo

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    public class KissNetDimmer : HBDimmer, IKissNetDevice
    {
        /// <summary>
        /// Minimum gap between low-priority file checks in HasChanges.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 1000;

        /// <summary>
        /// These static sets are shared by every KissNetDimmer instance and subclass. Each is built
        /// once, from the priority class of whichever instance first calls HasChanges.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;

        private string _address;
        /// <summary>
        /// Set at construction, so the first low-priority check waits a full interval unless
        /// HasChanges is forced.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        protected KissNetHelper.PriorityFilesEmptyClass highPriorityFiles =
            new KissNetHelper.PriorityFilesEmptyClass();

        protected KissNetHelper.PriorityFilesEmptyClass lowPriorityFiles =
            new KissNetHelper.PriorityFilesEmptyClass();

        /// <summary>
        /// int.MinValue is the "not yet read" marker used by the Channel getter.
        /// </summary>
        private int _channel = int.MinValue;


        public KissNetDimmer(string houseBasePath) : base(houseBasePath)
        {
            // Replaces the empty defaults with the classes whose fields name the watched files.
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        public string Address
        {
            get
            {
                // A cached empty or whitespace value is re-read from the "Address" file on every
                // get until it holds text.
                if (String.IsNullOrWhiteSpace(_address)) _address = ReadText("Address");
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
                if (_channel == int.MinValue) _channel = ReadIntegerText("Address_Channel");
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
            get { return ReadDateTimeText("HeartBeat"); }
            set { WriteDateTimeText("HeartBeat", value); }
        }

        /// <summary>
        /// Returns an existing dimmer that matches the address and channel, or creates one from the
        /// "Cloud.Dimmer" template. In both cases it then rewrites the device address, address,
        /// channel, description, floor and optionally the room.
        /// </summary>
        public static KissNetDimmer InstantiateDimmer(string houseBaseRoot, string deviceAddress, string address,
            int channel, string floor, string description = "", string room = "")
        {
            // Find, or create a dimmer on HouseBase
            KissNetDimmer dimmer = null;
            // Searches all KissNet interfaces; the address match ignores case, and if several
            // dimmers match, the last one wins.
            foreach (var actor in KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindDimmers(new HBRoot(houseBaseRoot), interfaceName, deviceAddress)))
                if (string.Equals(address, actor.Address, StringComparison.CurrentCultureIgnoreCase) &&
                    channel == actor.Channel)
                    dimmer = actor;
            var info = KissNetHelper.GetManufacturerAndDeviceInfo(deviceAddress);
            if (dimmer == null)
            {
                // Create a new dimmer
                var name = info.ProductId + "_dimmer_" + info.DeviceId;
                // i is pre-incremented, so colliding folders are named name, name_2, name_3 and so
                // on, never name_1.
                var i = 1;
                dimmer = new KissNetDimmer(Path.Combine(houseBaseRoot, "Actors", "Dimmer", name));
                while (dimmer.Exists())
                    dimmer = new KissNetDimmer(Path.Combine(houseBaseRoot, "Actors", "Dimmer",
                        name + "_" + ++i));
                HBNode.InstantiateFromTemplate(Path.Combine(TemplatesRoot, "Cloud.Dimmer"),
                    dimmer.HouseBasePath);

                // PosX spreads dimmers by channel: channel 0 gives 65px, channel 3 gives 260px,
                // and channel 7 gives (7+1)*65 = 520, which is capped to 500px.
                dimmer.WriteText("PosX", Math.Min((channel + 1) * 65, 500) + "px");
                // Gives each device a vertical offset from 70 to 169px, derived from its DeviceId
                // so dimmers of different devices tend not to overlap.
                var posY = 70 + Math.Abs(info.DeviceId.GetHashCode()) % 100;
                dimmer.WriteText("PosY", posY + "px");
            }

            dimmer.DeviceAddress = deviceAddress;
            dimmer.Address = address;
            dimmer.Channel = channel;
            // A description that maps to a language text is stored translated; otherwise the raw
            // text is kept.
            if (!string.IsNullOrWhiteSpace(description))
                dimmer.Description = LanguageHelper.MapLanguageText(description) != null
                    ? LanguageHelper.MapLanguageText(description).ToString()
                    : description;
            else
            {
                // Without an explicit description, the name is taken from the matching cloud
                // device node if it exists, otherwise from the product id.
                var houseBaseDevice = new HBCloudDevice(houseBaseRoot, deviceAddress);
                dimmer.UpdateDescription(houseBaseDevice.Exists() ? houseBaseDevice.Description : "",
                    info.ProductId);
            }

            dimmer.WriteText("PosP", floor);
            if (!string.IsNullOrWhiteSpace(room)) dimmer.PosRoom = room;

            return dimmer;
        }

        /// <summary>
        /// Example: for an empty description, productId "P1" and channel 2, the result is "Dimmer 2
        /// P1"; for channel 0 or 1, it is "Dimmer P1".
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            var productName = description;
            if (String.IsNullOrEmpty(description)) productName = productId;
            Description = "Dimmer " + productName;
            if (Channel > 1) Description = "Dimmer " + Channel + " " + productName;
        }

        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {
            // Check if this dimmer is meant
            var telegrams = new KissNetTelegrams();
            // Event telegrams for another address (compared without case) or another channel are
            // ignored unless doNotCheck is set. Non-event telegrams skip this filter.
            if (telegram is KissNetEventTelegram && !doNotCheck)
                if (!string.Equals(((KissNetEventTelegram)telegram).AddressFrom, Address,
                        StringComparison.CurrentCultureIgnoreCase) ||
                    ((KissNetEventTelegram)telegram).Channel != Channel)
                    return telegrams;

            if (!Exists()) return telegrams;
            // Receiving a telegram for this dimmer re-enables it.
            if (Disabled) Disabled = false;

            var bChange = false;

            /* (240) // Dimmer change */
            var dimmer = telegram as KissNetEventDimmerChange;

            if (dimmer != null)
            {
                LogAction($"Dimmer change received [{dimmer.AddressFrom}.{dimmer.Channel}] -> {dimmer.Value}");

                // The event carries a fraction: 0.5 * 255 = 127.5, which rounds away from zero to
                // 128. Results outside 0..255 are clamped.
                int proc = (int)Math.Round(dimmer.Value * 255, 0, MidpointRounding.AwayFromZero);
                if (proc > 255) proc = 255;
                if (proc < 0) proc = 0;
                // ProcValue is set to the received value as well, so the next CheckForChanges
                // finds ProcValue equal to ActValue and does not echo a command back to the
                // device.
                ProcValue = proc;

                var newValue = proc;
                if (ActValue != newValue)
                {
                    // remind last on value
                    if (newValue > 0) LastOnValue = newValue;
                    // ActValue is only written, and the script only run, when the level actually
                    // changes.
                    ActValue = newValue;
                    bChange = true;
                }
            }

            if (bChange)
                ExecutePrg();
            // Whatever the subclass hook returns is added even when nothing changed.
            telegrams.Add(ProcessSpecificTelegram(telegram));
            // Return set telegrams
            return telegrams;
        }

        /// <summary>
        /// Override point for subclasses; the base returns an empty set.
        /// </summary>
        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            // Do custom code
            return new KissNetTelegrams();
        }

        /// <summary>
        /// listOfFileChanges is passed through to HasFileChanged for each watched file name.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false,
            System.Collections.Hashtable listOfFileChanges = null)
        {
            // KissNetDimmer has changed?
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = KissNetHelper.GetAllFieldsFromClass(highPriorityFiles);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = KissNetHelper.GetAllFieldsFromClass(lowPriorityFiles);

            // High-priority files are checked on every call, and the first changed file ends the
            // search.
            foreach (var field in ListHighPriorityFiles)
                if (HasFileChanged(field, ".txt", listOfFileChanges))
                    return true;
            // The timestamp is reset before checking, so a failed low-priority check still waits a
            // full interval before the next one.
            if (forceNoPriorityCheck ||
                (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                // Check LowPriorityFiles only every x milliseconds
                _lowPriorityTimeLastCheck = DateTime.Now;

                foreach (var field in ListLowPriorityFiles)
                    if (HasFileChanged(field, ".txt", listOfFileChanges))
                        return true;
            }

            return false;
        }

        /// <summary>
        /// Sends a dimmer-set command when ProcValue (the requested level on HouseBase) differs
        /// from ActValue (the last applied level), then runs the subclass hook.
        /// </summary>
        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            var telegrams = new KissNetTelegrams();

            // Missing or disabled dimmers produce no telegrams and skip the subclass hook.
            if (!Exists() || Disabled) return telegrams;

            var testValue = ProcValue;
            if (testValue != ActValue)
            {
                // remind last on value
                if (testValue > 0) LastOnValue = testValue;
                ActValue = testValue;

                LogAction("Dimmer changed on HouseBase [" + Address + "." + Channel + "] -> " + testValue);
                ExecutePrg();
            
            
                // Converts back to a fraction, for example 128 / 255f ≈ 0.502.
                float newValue = testValue / 255f;
            
                // Set value
                telegrams.Add(new KissNetCommandDimmerSet(GlobalParameters.CloudAddress, Address,
                    (int)Channel, newValue));
            }
            
            // CheckForChanges of DeviceActor
            CheckForSpecificChanges(telegrams, forceAll);

            return telegrams;
        }

        /// <summary>
        /// Override point for subclasses to add telegrams; the base does nothing.
        /// </summary>
        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
            // Do custom code
        }
        
        /// <summary>
        /// The "Prg" script runs only when its file has non-blank text. The current ActValue is
        /// passed to it as a float.
        /// </summary>
        protected void ExecutePrg()
        {
            float actValue = ActValue;
            const string actFile = "Prg";
            if (!string.IsNullOrWhiteSpace(ReadText(actFile)))
            {
                ScriptRunnerHelper.RunScript(this, actFile, this, null, actValue);
            }
        }

        /// <summary>
        /// Only dimmers of color type Dimmer that pass the interface/device-address and
        /// address/channel helper checks are returned. A null or missing root yields an empty list.
        /// </summary>
        public static List<KissNetDimmer> FindDimmers(HBRoot hbRoot, string interfaceName, string deviceAddress = "",
            string address = "", int channel = -1)
        {
            if (hbRoot == null || !hbRoot.Exists()) return new List<KissNetDimmer>();
            var result = new List<KissNetDimmer>();
            foreach (HBDimmer hbActor in FindAll(hbRoot.HouseBasePath))
            {
                if (hbActor.ColorChanger != HBDimmer.ColorType.Dimmer) continue;
                if (!KissNetHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, hbActor)) continue;
                var dimmer = (KissNetDimmer)KissNetHelper.CreateKissNetDevice(hbActor, hbActor.DeviceAddress);
                if (dimmer != null && KissNetHelper.CheckAddressAndChannel(address, channel, dimmer))
                    result.Add(dimmer);
            }

            return result;
        }

        /// <summary>
        /// Lists dimmers under each house base's Actors\Dimmer node whose Interface file names a
        /// KissNet interface. Each dimmer is paired with the house base's last path segment.
        /// </summary>
        public static List<KeyValuePair<KissNetDimmer, string>> FindDimmers(List<string> houseBases)
        {
            List<KeyValuePair<KissNetDimmer, string>> result = new List<KeyValuePair<KissNetDimmer, string>>();

            foreach (string houseBase in houseBases)
            {
                HBNode actors = new HBNode(Path.Combine(houseBase, "Actors", "Dimmer"));
                foreach (var sensor in actors.SubNodes)
                {
                    string _interface = sensor.ReadText("Interface");
                    if (KissNetHelper.GetListOfKissNetInterfaces().Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        KissNetDimmer dimmer = new KissNetDimmer(sensor.HouseBasePath);
                        if (dimmer.ColorChanger != HBDimmer.ColorType.Dimmer) continue;
                        // Splits on a backslash: "C:\Data\abc" gives "abc", and a path with no
                        // backslash is kept whole because LastIndexOf returns -1.
                        result.Add(new KeyValuePair<KissNetDimmer, string>(dimmer, houseBase.Substring(houseBase.LastIndexOf("\\") + 1)));
                    }
                }
            }

            return result;
        }

        /// <summary>
        /// Wraps each found dimmer in a cache entry that carries its device address and house-base
        /// key.
        /// </summary>
        public static List<MemoryCloudDimmer> CachedList(List<string> houseBases)
        {
            List<MemoryCloudDimmer>list = new List<MemoryCloudDimmer>();

            foreach ( var item in FindDimmers(houseBases))
            {
                list.Add(new MemoryCloudDimmer() { DeviceAddress = item.Key.DeviceAddress, CloudDimmer = item.Key, HouseBaseGuid = item.Value });
            }
            return list;
        }

        #region Caching

        
        /// <summary>
        /// Cache entry that fixes its type to Act_Dimmer and holds the dimmer itself.
        /// </summary>
        public class MemoryCloudDimmer : KissNetHelper.MemoryCloudDevice
        {
            public MemoryCloudDimmer()
            {
                Type = HouseBaseType.Act_Dimmer;
            }
            public KissNetDimmer CloudDimmer { get; set; }
        }
        
        /// <summary>
        /// The names held by these fields are the files HasChanges checks on every call.
        /// </summary>
        public class HighPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
            public static string ProcValue = "ProcValue";
            public static string ActValue = "ActValue";
        }

        /// <summary>
        /// Has no fields, so the base dimmer watches no low-priority files.
        /// </summary>
        public class LowPriorityFiles : KissNetHelper.PriorityFilesEmptyClass
        {
        }

        #endregion

        #region IKissNetDevice methodes that are not part of IHBDevice
        /// <summary>
        /// The explicit IKissNetDevice members below forward directly to the inherited HouseBase
        /// members.
        /// </summary>
        string IKissNetDevice.Description
        {
            get => base.Description;
            set => base.Description = value;
        }
        
        string IKissNetDevice.DeviceAddress
        {
            get => base.DeviceAddress;
            set => base.DeviceAddress = value;
        }

        bool IKissNetDevice.Exists()
        {
            return base.Exists();
        }
        
        string IKissNetDevice.HouseBasePath => base.HouseBasePath;

        string IKissNetDevice.PosP
        {
            get => base.PosP;
            set => base.PosP = value;
        }

        string IKissNetDevice.PosRoom
        {
            get => base.PosRoom;
            set => base.PosRoom = value;
        }

        #endregion IKissNetDevice methodes that are not part of IHBDevice
    }
}
