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

namespace KissNetDevice.KissNetActorsAndSensorsElements
{
    /// <summary>
    /// Class for managing cloud relais
    /// </summary>
    public class KissNetRelais : HBRelais, IKissNetDevice
    {
        public class HighPriorityFiles : PriorityFilesEmptyClass
        {
            public static string ProcValue = "ProcValue";
            /// <summary>
            /// ProcValue and ActValue are checked on every pass because they carry the switch state
            /// sent to the device.
            /// </summary>
            public static string ActValue = "ActValue";
        }
        public class LowPriorityFiles : PriorityFilesEmptyClass
        {
        }
        private const int _lowPriorityTimeIntervalInMs = 1000;      // time interval in ms to check low prio values
        protected static HashSet<string> ListHighPriorityFiles;     // Hashset with actors hight prio fields
        protected static HashSet<string> ListLowPriorityFiles;      // Hashset with actors low prio fields
        private string _address;								    // Address of relais
        private int _channel = int.MinValue;                        // Channel of deviceaddress
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;  // Time to check when we checked the last low prio fields
        protected PriorityFilesEmptyClass highPriorityFiles = new PriorityFilesEmptyClass();
        protected PriorityFilesEmptyClass lowPriorityFiles = new PriorityFilesEmptyClass();
        public class MemoryCloudRelais : KissNetHelper.MemoryCloudDevice
        {
            public MemoryCloudRelais()
            {
                Type = HouseBaseType.Relais;
            }
            public KissNetRelais CloudRelais { get; set; }
        }

        /// <summary>
        /// Create a HouseBaseAktor from a HBNode
        /// </summary>
        /// <param name="houseBasePath">HouseBase path</param>
        public KissNetRelais(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        /// <summary>
        /// Gets the address of the cloud relais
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
        /// Gets the channel of the deviceAddress to which relais is attached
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
        /// Instantiate a KissNetRelais device
        /// </summary>
        /// <param name="houseBaseRoot">houseBaseRoot</param>
        /// <param name="deviceAddress">deviceAddress</param>
        /// <param name="address">Address</param>
        /// <param name="channel">channel</param>
        /// <param name="description">description</param>
        /// <param name="room">room</param>
        /// <returns>KissNetRelais instance</returns>
        public static KissNetRelais InstantiateRelais(string houseBaseRoot, string deviceAddress, string address, int channel, string floor, string description = "", string room = "")
        {
            KissNetRelais opentherm = null;

            // Only the last matching relay is kept; the relays of deviceAddress on every KissNet
            // interface are searched.
            foreach (var dev in KissNetHelper.GetListOfKissNetInterfaces().SelectMany(interfaceName => FindRelaiss(new HBRoot(houseBaseRoot), interfaceName, deviceAddress)))
            {
                if (string.Equals(address, dev.Address, StringComparison.CurrentCultureIgnoreCase) && channel == dev.Channel)
                {
                    opentherm = dev;
                }
            }

            ManufacturerAndDeviceInfo manufacturerDevice = GetManufacturerAndDeviceInfo(deviceAddress);
            if (opentherm == null)
            {
                // Folder names get _2, _3 and so on until an unused path is found.
                var name = manufacturerDevice.ProductId + "_relais_" + manufacturerDevice.DeviceId;

                var i = 1;
                opentherm = new KissNetRelais(Path.Combine(houseBaseRoot, "Actors", "Relais", name));
                while (opentherm.Exists())
                {
                    opentherm = new KissNetRelais(Path.Combine(houseBaseRoot, "Actors", "Relais", name + "_" + ++i));
                }
                // The cast assumes CreateKissNetDevice returns a KissNetRelais for this instance.
                opentherm = (KissNetRelais)CreateKissNetDevice(opentherm, deviceAddress);
                //Update all the specific fields
                InstantiateFromTemplate(Path.Combine(TemplatesRoot, "Cloud.Relais"), opentherm.HouseBasePath);
                // Relays are spread 45 px per channel and capped at 500 px; channel 0 gives 45px
                // and channel 10 or higher gives 500px.
                opentherm.WriteText("PosX", Math.Min((channel + 1) * 45, 500) + "px");
                // The row is 70..169 px from the device id hash, so relays of one device share a
                // row.
                var posY = 70 + Math.Abs(manufacturerDevice.DeviceId.GetHashCode()) % 100;
                opentherm.WriteText("PosY", posY + "px");

            }
            // Unlike the meteo, addresses are rewritten for existing relays too, so a found relay
            // is re-bound to the given device address.
            opentherm.DeviceAddress = deviceAddress;
            opentherm.Address = address;
            opentherm.Channel = channel;

            if (!string.IsNullOrWhiteSpace(description))
            {
                opentherm.Description = LanguageHelper.MapLanguageText(description) != null ? LanguageHelper.MapLanguageText(description).ToString() : description;
            }
            else
            {
                var cloudDev = new HBCloudDevice(houseBaseRoot, deviceAddress);
                opentherm.UpdateDescription(cloudDev.Exists() ? cloudDev.Description : "", manufacturerDevice.ProductId);
            }

            opentherm.WriteText("PosP", floor);

            if (!string.IsNullOrWhiteSpace(room))
            {
                opentherm.PosRoom = room;
            }
            return opentherm;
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
            // The channel number is added only from channel 2 up, so channel 1 shows "Licht X".
            Description = "Licht " + desc;
            if (Channel > 1)
            {
                Description = "Licht " + Channel + " " + desc;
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
            if (telegram is KissNetEventTelegram && !doNotCheck)
            {
                // Test if telegram is relevant for relais
                if (!string.Equals(((KissNetEventTelegram)telegram).AddressFrom, Address, StringComparison.CurrentCultureIgnoreCase)
                    || ((KissNetEventTelegram)telegram).Channel != Channel)
                {
                    return result;
                }
            }

            if (!Exists())
                return result;

            // The device's reported state is written to ProcValue as well as ActValue, so
            // CheckForChanges then sees no difference and sends no echo command.
            if (telegram is KissNetEventRelaisChange)
            {
                var telegramRelais = (KissNetEventRelaisChange)telegram;
                if (Disabled)
                {
                    Disabled = false;
                }

                LogAction("Relais change received [" + telegramRelais.AddressFrom + "." + telegramRelais.Channel + "] -> " + (telegramRelais.State ? "1" : "0"));
                ProcValue = telegramRelais.State;
                // Programs run only when the reported state differs from the last known state.
                if (ActValue != ProcValue)
                {
                    ActValue = ProcValue;
                    ExecutePrg();
                }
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
            // The lists are static and filled once from the first instance's classes, shared by
            // all relays.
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
            if (!Exists() || Disabled)
            {
                return telegrams;
            }

            // Check generic properties
            if (ProcValue != ActValue)
            {
                ActValue = ProcValue;
                LogAction("Relais changed on HouseBase [" + Address + "." + Channel + "] -> " + (ActValue ? "1" : "0"));

                ExecutePrg();
                telegrams.Add(new KissNetCommandRelaisSet(GlobalParameters.CloudAddress, Address, Channel, ProcValue));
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
        /// Execute the Programs defined for this device
        /// </summary>
        protected void ExecutePrg()
        {
            // Prg runs on every change, then Prg_On or Prg_Off depending on the new state; both
            // get 1 or 0 as their parameter.
            var value = ActValue ? 1 : 0;
            var prgName = "Prg";
            if (!string.IsNullOrWhiteSpace(ReadText(prgName)))
            {
                ScriptRunnerHelper.RunScript(this, prgName, this, value: value);
            }
            prgName = value == 1 ? "Prg_On" : "Prg_Off";
            if (!string.IsNullOrWhiteSpace(ReadText(prgName)))
            {
                ScriptRunnerHelper.RunScript(this, prgName, this, value: value);
            }
        }

        /// <summary>
        /// Find a list of all KissNetRelaiss
        /// </summary>
        /// <param name="hbRoot">Root of the HouseBases</param>
        /// <param name="interfaceName">The interfaces to which relais should be attached</param>
        /// <param name="deviceAddress">The device address of the device to which relais should be attached</param>
        /// <param name="address">The address at which the device resides</param>
        /// <param name="channel">The channel on the device to which relais should be attached</param>
        /// <returns>List of KissNetRelaiss on the interface, with optionally on the deviceaddress and channel</returns>
        public static List<KissNetRelais> FindRelaiss(HBRoot hbRoot, string interfaceName, string deviceAddress = "", string address = "", int channel = -1)
        {
            if (hbRoot == null || !hbRoot.Exists())
            {
                return new List<KissNetRelais>();
            }

            List<KissNetRelais> result = new List<KissNetRelais>();
            // The empty second argument is passed through to HBRelais.FindAll as given.
            var opentherms = HBRelais.FindAll(hbRoot.HouseBasePath, "");
            foreach (var opentherm in opentherms)
            {
                if (CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, opentherm))
                {     // Check deviceAddress
                    KissNetRelais KissNetRelais = (KissNetRelais)CreateKissNetDevice(opentherm, opentherm.DeviceAddress);
                    if (KissNetRelais != null)
                    {     // Check if KissNet device
                        if (CheckAddressAndChannel(address, channel, KissNetRelais))
                        {
                            // Check address and channel
                            result.Add(KissNetRelais);
                        }
                    }
                }
            }
            return result;
        }



        /// <summary>
        /// Find a list of all KissNetRelaiss
        /// </summary>
        /// <param name="houseBases">Root of the HouseBases</param>
        /// <returns>List of KissNetRelaiss on the interface, with optionally on the deviceaddress and channel</returns>

        public static List<KeyValuePair<KissNetRelais, string>> FindRelaiss(List<string> houseBases)
        {
            List<KeyValuePair<KissNetRelais, string>> result = new List<KeyValuePair<KissNetRelais, string>>();

            foreach (var houseBase in houseBases)
            {
                var actors = new HBNode(Path.Combine(houseBase, "Actors", "Relais"));
                var relaiss = actors.SubNodes;
                foreach (var relais in relaiss)
                {
                    var _interface = relais.ReadText("Interface");

                    if (GetListOfKissNetInterfaces().Any(o => o.Equals(_interface, StringComparison.CurrentCultureIgnoreCase)))
                    {
                        KissNetRelais KissNetRelais = new KissNetRelais(relais.HouseBasePath);
                        // The value is the last path segment after a backslash, used as the house
                        // base id.
                        result.Add(new KeyValuePair<KissNetRelais, string>(KissNetRelais, houseBase.Substring(houseBase.LastIndexOf("\\") + 1)));
                    }
                }
            }
            return result;
        }

        /// <summary>
        /// Find a list of all relais in the housebases and return them as a cached list
        /// </summary>
        /// <param name="houseBases">the HouseBases to search</param>
        /// <returns>List of cached KissNetRelaiss</returns>
        public static List<MemoryCloudRelais> CachedList(List<string> houseBases)
        {
            List<MemoryCloudRelais> result = new List<MemoryCloudRelais>();
            foreach (var otPair in FindRelaiss(houseBases))
            {
                result.Add(new MemoryCloudRelais() { DeviceAddress = otPair.Key.DeviceAddress, CloudRelais = otPair.Key, HouseBaseGuid = otPair.Value });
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
