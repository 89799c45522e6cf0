using System;
using System.IO;
using System.Collections;
using System.Collections.Generic;
using ScriptRunner;
using HouseBaseData;
using KissNetData;
using KissNetData.Event;
using KissNetData.Command;
using HouseBaseData.Actors;
using System.Linq;
using HouseBaseData.Enum;
using static KissNetDevice.Helper.KissNetHelper;
using KissNetDevice.Helper;
using HouseBaseData.Controls.Devices;
using InterfacesAndClasses2.Helper;
using System.Windows.Forms;
using System.Runtime.Remoting.Messaging;
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meteo;
using Newtonsoft.Json.Linq;
using static System.Windows.Forms.VisualStyles.VisualStyleElement;

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    /// <summary>
    /// Class for managing cloud meteos
    /// </summary>
    public class KissNetMeteo : HBMeteo, IKissNetDevice
    {
        public class HighPriorityFiles : PriorityFilesEmptyClass
        {
        }
        public class LowPriorityFiles : PriorityFilesEmptyClass
        {
        }
        private const int _lowPriorityTimeIntervalInMs = 1000;		// time interval in ms to check low prio values
        protected static HashSet<string> ListHighPriorityFiles;		// Hashset with actors hight prio fields
        protected static HashSet<string> ListLowPriorityFiles;      // Hashset with actors low prio fields
        private string _address;									// Address of meteo in deviceaddress
        private int _channel = int.MinValue;                             //Channel of deviceaddress
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;  // Time to check when we checked the last low prio fields
        protected PriorityFilesEmptyClass highPriorityFiles = new PriorityFilesEmptyClass();
        protected PriorityFilesEmptyClass lowPriorityFiles = new PriorityFilesEmptyClass();
        public class MemoryCloudMeteo : KissNetHelper.MemoryCloudDevice
        {
            public MemoryCloudMeteo()
            {
                Type = HouseBaseType.Meteo;
            }
            public KissNetMeteo CloudMeteo { get; set; }
        }

        /// <summary>
        /// Create a HouseBaseAktor from a HBNode
        /// </summary>
        /// <param name="houseBasePath">HouseBase path</param>
        public KissNetMeteo(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        /// <summary>
        /// Gets the address of a meteo
        /// </summary>
        public string Address
        {
            get
            {
                if (string.IsNullOrWhiteSpace(_address))
                {
                    _address = ReadText("Address");
                }
                return _address;
            }
            set
            {
                _address = value;
                WriteText("Address", value);
            }
        }

        /// <summary>
        /// Gets the channel of the deviceAddress to which meteo is attached
        /// </summary>
        public int Channel
        {
            get
            {
                if (_channel == int.MinValue)
                {
                    _channel = ReadIntegerText("Address_Channel", 1);
                }
                return _channel;
            }
            set
            {
                _channel = value;
                WriteText("Address_Channel", value.ToString());
            }
        }

        /// <summary>
        /// Gets the sensor type (TEMP,HUM,CO2...)
        /// </summary>
        public string SensorType
        {
            get
            {
                return ReadText("SensorType");
            }
            set
            {
                WriteText("SensorType", value);
            }
        }

        /// <summary>
        /// Gets the HeartBeat of the gateway
        /// </summary>
        public DateTime HeartBeat
        {
            get
            {
                return ReadDateTimeText("HeartBeat", DateTime.MinValue);
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }

        /// <summary>
        /// Gets the actual value
        /// </summary>
        public override float ActValue
        {
            get
            {
                return base.ActValue;
            }
            set
            {
                // AdjustRule, when set, transforms the raw reading before it is stored; the script
                // root is three folders above the device node.
                var roundVal = value;
                if (!string.IsNullOrWhiteSpace(AdjustRule))
                {
                    roundVal = ScriptRunnerWrapper.EvalFloat(Path.Combine(HouseBasePath, "..", "..", ".."), AdjustRule, null, value);
                }

                // The stored text follows the current culture's float format.
                WriteText("ActValue", roundVal + "");
                if (!string.IsNullOrEmpty(PrgInput))
                {
                    ScriptRunnerWrapper.RunScript(Path.Combine(HouseBasePath, "..", "..", ".."), this, "Prg_Input", null, null, roundVal);
                }

                // Order: the value is written and Prg_Input runs before history and triggers, so
                // they see the adjusted value.
                UpdateHistoryValues();
                ExecuteTriggers();
                LastUpdate = DateTime.Now;
            }
        }

        /// <summary>
        /// Instantiate a KissNetMeteo device
        /// </summary>
        /// <param name="houseBaseRoot">houseBaseRoot</param>
        /// <param name="address">Address</param>
        /// <param name="deviceAddress">deviceAddress</param>
        /// <param name="channel">channel</param>
        /// <param name="description">description</param>
        /// <param name="room">room</param>
        /// <returns>KissNetMeteo instance</returns>
        public static KissNetMeteo InstantiateMeteo(string houseBaseRoot, string deviceAddress, string address, int channel, string floor, string sensorType = "TEMP", string description = "", string room = "")
        {
            KissNetMeteo meteo = null;

            // Only the last matching sensor is kept when several share address and channel; the
            // sensors of deviceAddress on every KissNet interface are searched.
            foreach (var dev in KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindMeteos(new HBRoot(houseBaseRoot), interfaceName, deviceAddress)))
            {
                if (string.Equals(address, dev.Address, StringComparison.CurrentCultureIgnoreCase) && channel == dev.Channel)
                {
                    meteo = dev;
                }
            }

            ManufacturerAndDeviceInfo manufacturerDevice = GetManufacturerAndDeviceInfo(deviceAddress);
            if (meteo == null)
            {
                var name = manufacturerDevice.ProductId + "_" + sensorType + "_" + manufacturerDevice.DeviceId;

                // The name suffix starts at 2, so existing folders give name, name_2, name_3 and
                // so on until a free path is found.
                var i = 1;
                meteo = new KissNetMeteo(Path.Combine(houseBaseRoot, "Sensors", "Meteo", name));
                while (meteo.Exists())
                {
                    meteo = new KissNetMeteo(Path.Combine(houseBaseRoot, "Sensors", "Meteo", name + "_" + ++i));
                }
                // The cast assumes CreateKissNetDevice returns a KissNetMeteo for this instance; a
                // null result would fail further down.
                meteo = (KissNetMeteo)CreateKissNetDevice(meteo, deviceAddress);

                //Update all the specific fields
                InstantiateFromTemplate(Path.Combine(TemplatesRoot, "Cloud.Meteo"), meteo.HouseBasePath);

                meteo.DeviceAddress = deviceAddress;
                meteo.Address = address;
                meteo.Channel = channel;
                meteo.SensorType = sensorType;

                // Workaround until this limitation is manually fixec once per installation
                meteo.ValueType = sensorType;

                // Sensor types other than TEMP, CO2, HUM, HUMABS and VOC keep the defaults from
                // the template.
                if (sensorType.Equals("TEMP", StringComparison.CurrentCultureIgnoreCase))
                {
                    meteo.ValueFormat = "0.0";
                    meteo.MinValue = 18;
                    meteo.MaxValue = 30;
                    meteo.ValueDescription = "Temperature";
                    meteo.WriteText("SmartIconType", "temperature");
                    meteo.Unit = "°C";
                    meteo.UseAutoMinMax = false;
                }
                else if (sensorType.Equals("CO2", StringComparison.CurrentCultureIgnoreCase))
                {
                    meteo.ValueFormat = "0";
                    meteo.MinValue = 400;
                    meteo.MaxValue = 1600;
                    meteo.ValueDescription = "CO2";
                    meteo.WriteText("SmartIconType", "tmi-leaf");
                    meteo.Unit = "ppm";
                    meteo.UseAutoMinMax = false;
                }
                else if (sensorType.Equals("HUM", StringComparison.CurrentCultureIgnoreCase))
                {
                    meteo.ValueFormat = "0";
                    meteo.ValueDescription = "Humidity";
                    meteo.WriteText("SmartIconType", "tmi-water");
                    meteo.Unit = "%";
                    meteo.MinValue = 0;
                    meteo.MaxValue = 100;
                    meteo.UseAutoMinMax = false;
                }
                else if (sensorType.Equals("HUMABS", StringComparison.CurrentCultureIgnoreCase))
                {
                    meteo.ValueFormat = "0";
                    meteo.ValueDescription = "Humidity Absolute";
                    meteo.WriteText("SmartIconType", "tmi-water");
                    meteo.Unit = "g/m3";
                    meteo.MinValue = 0;
                    meteo.MaxValue = 100;
                    // Absolute humidity is the only type that uses auto min/max, so 0..100 g/m3 is
                    // only a starting range.
                    meteo.UseAutoMinMax = true;
                }
                else if (sensorType.Equals("VOC", StringComparison.CurrentCultureIgnoreCase))
                {
                    meteo.ValueFormat = "0";
                    meteo.ValueDescription = "VOC";
                    meteo.WriteText("SmartIconType", "tmi-measurements");
                    meteo.Unit = "ppm";
                    meteo.MinValue = 0;
                    meteo.MaxValue = 5000;
                    meteo.UseAutoMinMax = false;
                }
                // Channels are spread 80 px apart from 150 px and capped at 700 px; channel 3
                // gives 390px and channel 7 or higher gives 700px.
                meteo.WriteText("PosX", Math.Min(150 + meteo.Channel * 80, 700) + "px");
                // The row is 90..189 px, taken from the hash of the device id, so sensors of one
                // device share a row; string hash codes can differ between runtimes, so the row is
                // not stable across platforms.
                var posY = 90 + Math.Abs(manufacturerDevice.DeviceId.GetHashCode()) % 100;
                meteo.WriteText("PosY", posY + "px");
            }
            // Description and floor are written on every call, for new and for existing sensors,
            // so a repeated instantiation overwrites manual edits.
            if (!string.IsNullOrEmpty(description))
            {
                // A language mapping is used when one exists; otherwise the text is stored as
                // given.
                meteo.Description = LanguageHelper.MapLanguageText(description) != null ? LanguageHelper.MapLanguageText(description).ToString() : description;
            }
            else
            {
                var cloudDev = new HBCloudDevice(houseBaseRoot, deviceAddress);
                // With no cloud device description the product id is used as the description.
                meteo.UpdateDescription(cloudDev.Exists() ? cloudDev.Description : "", manufacturerDevice.ProductId);
            }

            // PosP is written even when floor is null or empty.
            meteo.WriteText("PosP", floor);

            if (!string.IsNullOrWhiteSpace(room))
            {
                meteo.PosRoom = room;
            }
            return meteo;
        }

        /// <summary>
        /// update name with description (if present)
        /// </summary>
        /// <param name="description">description</param>
        /// <param name="productId">productId</param>
        public void UpdateDescription(string description, string productId)
        {

            var desc = description;
            if (string.IsNullOrEmpty(description))
            {
                desc = productId;
            }
            // The label is always "Temperatur" whatever the sensor type; the channel number is
            // added only from channel 2 up, so channel 1 shows "Temperatur X" and channel 2 shows
            // "Temperatur 2 X".
            Description = "Temperatur " + desc;
            if (Channel > 1)
            {
                Description = "Temperatur " + Channel + " " + desc;
            }
        }


        /// <summary>
        /// Runs each trigger rule against the current value; only the transition from false to true
        /// fires Prg, so a rule that stays true does not repeat.
        /// </summary>
        public void ExecuteTriggers()
        {
            try
            {
                if (TriggersExists())
                {
                    foreach (var trigger in FindAllTriggers())
                    {
                        if (!string.IsNullOrWhiteSpace(trigger.Rule))
                        {
                            // While blocked, a trigger is skipped entirely, so its Activated flag
                            // is not reset either.
                            if (trigger.BlockTime > 0)
                            {
                                if (trigger.LastActivated.AddSeconds(trigger.BlockTime) > DateTime.Now)
                                    continue;
                            }

                            var activated = ScriptRunnerWrapper.EvalBool(Path.Combine(HouseBasePath, "..", "..", ".."), trigger.Rule, null, ActValue);
                            if (activated)
                            {
                                if (!trigger.Activated)
                                {
                                    trigger.Activated = true;
                                    trigger.LastActivated = DateTime.Now;

                                    ScriptRunnerWrapper.RunScript(Path.Combine(HouseBasePath, "..", "..", ".."), trigger, "Prg", null, null, ActValue);
                                }
                            }
                            else
                            {
                                trigger.Activated = false;
                            }
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                WriteEventLog("[ERR] Error executing triggers -> " + ex);
            }
        }
        /// <summary>
        /// Process a telegram with this device
        /// </summary>
        /// <param name="telegram">telegram</param>
        /// <param name="doNotCheck">doNotCheck</param>
        /// <returns>return Telegram</returns>
        public KissNetTelegrams ProcessTelegram(KissNetTelegram telegram, bool doNotCheck = false)
        {
            KissNetTelegrams result = new KissNetTelegrams();
            // Event telegrams are accepted only when both address and channel match; doNotCheck or
            // a non-event telegram skips this filter.
            if (telegram is KissNetEventTelegram && !doNotCheck)
            {
                // Test if telegram is relevant for meteo
                if (!string.Equals(((KissNetEventTelegram)telegram).AddressFrom, Address, StringComparison.CurrentCultureIgnoreCase)
                    || ((KissNetEventTelegram)telegram).Channel != Channel)
                {
                    return result;
                }
            }

            if (!Exists())
            {
                return result;
            }

            if (telegram is KissNetEventSensorValueChange)
            {
                var telegramMeteo = (KissNetEventSensorValueChange)telegram;
                // A received reading re-enables a disabled sensor.
                if (Disabled)
                {
                    Disabled = false;
                }

                LogAction("Sensor change received [" + telegramMeteo.AddressFrom + "." + telegramMeteo.Channel + "] -> " + telegramMeteo.SensorValue + " " + telegramMeteo.SensorUnit);
                // Assigning ActValue runs the adjustment, input script, history and triggers.
                ActValue = telegramMeteo.SensorValue;
            }

            result.Add(ProcessSpecificTelegram(telegram));
            return result;
        }

        /// <summary>
        /// Process a specific telegram of the specific device implementation
        /// </summary>
        /// <param name="telegram">telegram</param>
        /// <returns>return Telegram result</returns>
        public virtual KissNetTelegrams ProcessSpecificTelegram(KissNetTelegram telegram)
        {
            // not implemented in base class
            return new KissNetTelegrams();
        }



        /// <summary>
        /// Test if there is a change on the files
        /// Keep track of the various files with a certain priority towards a quick response
        /// </summary>
        /// <param name="forceNoPriorityCheck">Force the check of low prio fields</param>
        /// <param name="listOfFileChanges">List of all changed files in last conversation interval</param>
        /// <returns></returns>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // The lists are static, so the first instance fills them for all meteos; the meteo
            // priority classes declare no fields, so both lists stay empty.
            if (ListHighPriorityFiles == null)
            {
                ListHighPriorityFiles = GetAllFieldsFromClass(highPriorityFiles);
            }
            if (ListLowPriorityFiles == null)
            {
                ListLowPriorityFiles = GetAllFieldsFromClass(lowPriorityFiles);
            }

            // High priority changes have to be checked always
            // Returns bool if there has been a change
            foreach (var file in ListHighPriorityFiles)
            {
                if (HasFileChanged(file, listOfFileChanges: listOfFileChanges))
                {
                    return true;
                }
            }

            // Check if we want to check the low prio files
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                // Test lowprio changes
                foreach (var file in ListLowPriorityFiles)
                {
                    if (HasFileChanged(file, listOfFileChanges: listOfFileChanges))
                    {
                        return true;
                    }
                }
            }

            return false;
        }
        /// <summary>
        /// Check device for changes (found in the filesystem)
        /// </summary>
        /// <param name="forceAll">Force all properties to write</param>
        /// <returns>KissnetTelegrams to send</returns>
        public KissNetTelegrams CheckForChanges(bool forceAll)
        {
            KissNetTelegrams telegrams = new KissNetTelegrams();
            // Disabled or deleted sensors produce no telegrams.
            if (!Exists() || Disabled)
            {
                return telegrams;
            }

            CheckForSpecificChanges(telegrams, forceAll);
            return telegrams;
        }

        /// <summary>
        /// Check if there have been changes in the specific implementation
        /// </summary>
        /// <param name="telegrams">List of telegrams that will be send to the devices</param>
        /// <param name="forceAll"> Send all telegrams, ignoring what changed in HouseBase device</param>
        public virtual void CheckForSpecificChanges(KissNetTelegrams telegrams, bool forceAll)
        {
            //Not implemented in baseclass
        }
        /// <summary>
        /// Find a list of all KissNetMeteos
        /// </summary>
        /// <param name="hbRoot">Root of the HouseBases</param>
        /// <param name="interfaceName">The interfaces to which meteo should be attached</param>
        /// <param name="deviceAddress">The device address of the device to which meteo should be attached</param>
        /// <param name="address">The address at which the device resides</param>
        /// <param name="channel">The channel on the device to which meteo should be attached</param>
        /// <returns>List of KissNetMeteos on the interface, with optionally on the deviceaddress and channel</returns>
        public static List<KissNetMeteo> FindMeteos(HBRoot hbRoot, string interfaceName, string deviceAddress = "", string address = "", int channel = -1)
        {
            if (hbRoot == null || !hbRoot.Exists())
            {
                return new List<KissNetMeteo>();
            }

            List<KissNetMeteo> result = new List<KissNetMeteo>();
            var meteos = HBMeteo.FindAll(hbRoot.HouseBasePath);
            foreach (var meteo in meteos)
            {
                if (CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, meteo))
                {     // Check deviceAddress
                    KissNetMeteo kissNetMeteo = (KissNetMeteo)CreateKissNetDevice(meteo, meteo.DeviceAddress);
                    if (kissNetMeteo != null)
                    {     // Check if KissNet device
                        if (CheckAddressAndChannel(address, channel, kissNetMeteo))
                        {
                            // Check address and channel
                            result.Add(kissNetMeteo);
                        }
                    }
                }
            }
            return result;
        }



        /// <summary>
        /// Find a list of all KissNetMeteos
        /// </summary>
        /// <param name="houseBases">Root of the HouseBases</param>
        /// <returns>List of KissNetMeteos on the interface, with optionally on the deviceaddress and channel</returns>

        private static List<KeyValuePair<KissNetMeteo, string>> FindMeteos(List<string> houseBases)
        {
            List<KeyValuePair<KissNetMeteo, string>> result = new List<KeyValuePair<KissNetMeteo, string>>();

            foreach (var houseBase in houseBases)
            {
                var sensors = new HBNode(Path.Combine(houseBase, "Sensors", "Meteo"));
                var meteos = sensors.SubNodes;
                foreach (var meteo in meteos)
                {
                    var _interface = meteo.ReadText("Interface");

                    // Only nodes whose Interface matches a known KissNet interface, ignoring case,
                    // are returned.
                    if (GetListOfKissNetInterfaces().Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        KissNetMeteo kissNetMeteo = new KissNetMeteo(meteo.HouseBasePath);
                        // The value is the last path segment after a backslash, used as the house
                        // base id; a path without a backslash gives the whole string.
                        result.Add(new KeyValuePair<KissNetMeteo, string>(kissNetMeteo, houseBase.Substring(houseBase.LastIndexOf("\\") + 1)));
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// Find a list of all meteos in the housebases and return them as a cached list
        /// </summary>
        /// <param name="houseBases">the HouseBases to search</param>
        /// <returns>List of cached KissNetMeteos</returns>
        public static List<MemoryCloudMeteo> CachedList(List<string> houseBases)
        {
            List<MemoryCloudMeteo> result = new List<MemoryCloudMeteo>();
            foreach (var meteoPair in FindMeteos(houseBases))
            {
                result.Add(new MemoryCloudMeteo() { DeviceAddress = meteoPair.Key.DeviceAddress, CloudMeteo = meteoPair.Key, HouseBaseGuid = meteoPair.Value });
            }
            return result;
        }

        #region Interfaces
        string IKissNetDevice.Description { get { return Description; } set { Description = value; } }
        string IKissNetDevice.DeviceAddress { get { return DeviceAddress; } set { DeviceAddress = value; } }
        string IKissNetDevice.HouseBasePath { get { return HouseBasePath; } }
        string IKissNetDevice.PosP { get { return PosP; } set { PosP = value; } }
        string IKissNetDevice.PosRoom { get { return PosRoom; } set { PosRoom = value; } }
        bool IKissNetDevice.Exists() { return Exists(); }
        #endregion
    }
}
