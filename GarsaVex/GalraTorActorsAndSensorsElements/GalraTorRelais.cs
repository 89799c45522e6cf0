/*
 * Represents a relay actor stored in HouseBase and keeps its on/off state in step with received
 * telegrams. Incoming OblerioActorEvent telegrams go through ProcessTelegram, which updates
 * ProcValue and ActValue and runs the configured scripts. CheckForChanges works the other way: it
 * turns a HouseBase edit of ProcValue into an outgoing Toggle telegram. HasChanges checks
 * high-priority fields on every call and low-priority fields at most every three seconds.
 * FindRelaiss builds the right class for each matching device, and the nested MemoryCloudRelais
 * caches the parsed address.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.Concurrent;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Enum;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;
using GarsaVex.GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    public class GalraTorRelais : HBRelais, IGarsaVexActor
    {
        public static string ELEMENT_TYPE = "GalraTor.Relay";
        /// <summary>
        /// Names of fields that HasChanges checks on every call; subclasses derive their own class
        /// from this one and assign it to highPriorityFiles.
        /// </summary>
        public class HighPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
            public static string ProcValue = "ProcValue";
            public static string ActValue = "ActValue";
        }

        /// <summary>
        /// Fields checked only when the low-priority interval has elapsed or the check is forced;
        /// this class leaves it empty.
        /// </summary>
        public class LowPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
        }

        private readonly MemoryCloudRelais _memoryCloudRelais;
        /// <summary>
        /// Minimum gap between low-priority checks in HasChanges, in milliseconds.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 3000;
        /// <summary>
        /// Starts at construction time, so low-priority fields are skipped for the first three
        /// seconds unless the check is forced.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        /// <summary>
        /// Static and keyed by the concrete class, so the field list is built once per class and
        /// shared by its instances; a subclass that swaps in its own priority file classes gets its own.
        /// </summary>
        private static readonly ConcurrentDictionary<Type, HashSet<string>> _highPriorityFilesByType = new ConcurrentDictionary<Type, HashSet<string>>();
        private static readonly ConcurrentDictionary<Type, HashSet<string>> _lowPriorityFilesByType = new ConcurrentDictionary<Type, HashSet<string>>();


        /// <summary>
        /// Subclass constructors replace these after this constructor has run; HasChanges reads
        /// them only the first time it runs for a given concrete type.
        /// </summary>
        protected GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;


        public GalraTorRelais(string houseBasePath)
            : base(houseBasePath)
        {
            _memoryCloudRelais = new MemoryCloudRelais(this);
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }
        #region Device specific implementations
        /// <summary>
        /// Reads and writes the same "Address" field as AddressReturn, and parses the text again on
        /// every get.
        /// </summary>
        public GalraTorAddress AddressSet 
        {
            get { return new GalraTorAddress().Parse(ReadText("Address")); }
            set { WriteText("Address", value.ToString()); }
        }

        public GalraTorAddress AddressReturn
        {
            get { return new GalraTorAddress().Parse(ReadText("Address")); }
            set { WriteText("Address", value.ToString()); }
        }


        /// <summary>
        /// Returns a single-entry list built from AddressReturn.
        /// </summary>
        public List<GalraTorAddress> GetAddressToListen()
        {
            List<GalraTorAddress> listAddresses = new List<GalraTorAddress>();
            listAddresses.Add(AddressReturn);
            return listAddresses;
        }


        /// <summary>
        /// Yields one pass entry whose id is the Oblerio form of AddressReturn.
        /// </summary>
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> allowedList = new List<AllowedListEntry>();
            allowedList.Add(new AllowedListEntry() { Id = AddressReturn.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return allowedList;
        }

        public DateTime HeartBeat
        {
            get
            {
                // Read with a fixed day-first pattern; DateTime.MinValue is the default handed to
                // ReadDateTimeText.
                return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss");
            }
            set
            {
                WriteDateTimeText("HeartBeat", value);
            }
        }
        public string DataPointType
        {
            // Passes "1.000" as ReadText's default.
            get { return ReadText("DataPointType", "1.000"); }
            set { WriteText("DataPointType", value); }
        }

        /// <summary>
        /// Explicit interface members forward to the base class, so the interface view and the base
        /// view share one value.
        /// </summary>
        string IGarsaVex.Description 
        { 
            get => base.Description; 
            set => base.Description = value; 
        }
        string IGarsaVex.DeviceAddress 
        { 
            get => base.DeviceAddress; 
            set => base.DeviceAddress = value; 
        }
        string IGarsaVex.HouseBasePath => HouseBasePath;
        #endregion

        #region Actions the update the object
        /// <summary>
        /// Stores "Licht " followed by the description, or by productId when the description is
        /// null or empty; for example ("", "A1") gives "Licht A1".
        /// </summary>
        public void UpdateDescription(string description, string productId)
        {
            // Set the description of the device
                var descriptionTmp = description;
            if (string.IsNullOrEmpty(description))
                descriptionTmp = productId;

            // extend description
            Description = $"Licht {descriptionTmp}";

        }
        #endregion

        #region Process telegrams
        /// <summary>
        ///  This function changes the object base on received telegram.
        /// </summary>
        /// <param name="oblerioData"></param>
        public void ProcessTelegram(OblerioData oblerioData)
        {
            // When the HouseBase entry is missing or disabled, the telegram is dropped without
            // calling ProcessSpecificTelegram.
            if (!Exists() || Disabled) return;

            // device specific processing
            if (oblerioData is OblerioActorEvent)
            {
                // Any nonzero EventData1 counts as on, so 0 is off and both 1 and 255 are on.
                bool onOff = ((OblerioActorEvent)oblerioData).EventData1 != 0;
                LogAction($"Relais change received [{_memoryCloudRelais.AddressReturn}] -> {(onOff ? "1" : "0")}");                
                ActTime = DateTime.Now;

                // ProcValue is written before the comparison so it already equals ActValue when
                // CheckForChanges next runs. This keeps an incoming state from being sent back out
                // as a new Toggle telegram.
                ProcValue = onOff;
                // Scripts run only on a real state change; a repeated telegram with the same state
                // only refreshes ActTime.
                if (ActValue != ProcValue)
                {
                    ActValue = ProcValue;
                    ExecutePrg();
                }
            }

            // Runs for every telegram that passed the existence check, not only for actor events.
            ProcessSpecificTelegram(oblerioData);
        }


        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {

        }
        #endregion

        #region Merge HouseBase changes
        /// <summary>
        /// Returns true at the first changed field, so later fields are not queried in that call;
        /// listOfFileChanges is passed straight to HasFileChanged.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // The first call for each concrete type fixes that type's set from this instance's
            // priority object; later instances of the same type reuse it.
            HashSet<string> highFiles = _highPriorityFilesByType.GetOrAdd(GetType(), _ => GalraTorHelper.GetAllFieldsFromClass(highPriorityFiles));

            HashSet<string> lowFiles = _lowPriorityFilesByType.GetOrAdd(GetType(), _ => GalraTorHelper.GetAllFieldsFromClass(lowPriorityFiles));

            foreach (var file in highFiles)
            {
                if (HasFileChanged(file, listOfFileChanges: listOfFileChanges))
                {
                    return true;
                }
            }

            // Example: if the last check was at t = 0 ms, a call at 2500 ms skips the low-priority
            // fields. A call at 3200 ms, or any forced call, resets the timestamp and checks them.
            if (!(forceNoPriorityCheck)
                && (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds <= _lowPriorityTimeIntervalInMs)
            {

            }
            else
            {
                // The timestamp moves before the loop, so the next window starts now even if a
                // change is found and the loop returns early.
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (var file in lowFiles)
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
        /// Returns an empty list for a missing or disabled device; otherwise the list holds at most
        /// one Toggle telegram from this method plus whatever CheckForSpecificChanges appends.
        /// </summary>
        public List<OblerioData> CheckForChanges()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            if (!Exists() || Disabled)
                return dataList;

            // A ProcValue that differs from ActValue here was set outside ProcessTelegram, because
            // that method leaves the two equal.
            bool onOffNew = ProcValue;

            if (onOffNew != ActValue)
            {
                // ActValue is updated before ExecutePrg, which reads it to pick the script and its
                // argument.
                ActValue = onOffNew;
                LogAction($"Relais changed on HouseBase Addr[{_memoryCloudRelais.AddressSet}] desc[{Description}] -> {(onOffNew ? "1" : "0")}");
                ActTime = DateTime.Now;
                ExecutePrg();
                // Convert.ToByte maps true to 1 and false to 0, so switching on sends data byte 1
                // to AddressSet, with the other three bytes zero.
                OblerioActorEvent oblerioTelegram = new OblerioActorEvent(AddressSet, EFunktionEvent.Toggle, Convert.ToByte(onOffNew), 0, 0, 0);
                dataList.Add(oblerioTelegram);
            }

            CheckForSpecificChanges(dataList);
            return dataList;
        }

        public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        { 
        }
        #endregion


        #region Execute program
        /// <summary>
        /// Runs the "Prg" script on every state change, then "Prg_On" or "Prg_Off", each only when
        /// its field holds non-blank text. Both get 1 for on or 0 for off as the value argument.
        /// </summary>
        protected void ExecutePrg()
        {
            // Execute screen script
            int onOff = ActValue ? 1 : 0;
            var fieldNameActionFile = "Prg";
            if (!string.IsNullOrWhiteSpace(ReadText(fieldNameActionFile)))
            {
                ScriptRunnerHelper.RunScript(this, fieldNameActionFile,
                    this, null, onOff);
            }


            // Execute script
            fieldNameActionFile = onOff == 1 ? "Prg_On" : "Prg_Off";
            if (!string.IsNullOrWhiteSpace(ReadText(fieldNameActionFile)))
            {
                ScriptRunnerHelper.RunScript(this, fieldNameActionFile,
                    this, null, onOff);
            }
        }
        #endregion

        #region Static functions
        /// <summary>
        /// Returns an empty list when the root is null or missing; otherwise one new object for
        /// each relay device that passes the interface and address check.
        /// </summary>
        public static List<GalraTorRelais> FindRelaiss(HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            if (hbRoot == null || !hbRoot.Exists())
                return new List<GalraTorRelais>();

            var result = new List<GalraTorRelais>();
            var deviceList = HouseBaseData.Actors.HBRelais.FindAll(hbRoot.HouseBasePath);
            foreach (var device in deviceList)
            {
                // check if device is correct
                if (!GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, device))
                    continue;

                // The match ignores case. A type ending in "Relais_750_530", or exactly
                // "OblerioZeroConfig.Relais", gets the 750-530 subclass; every other relay gets
                // this class.
                if (device.Type.EndsWith(GalraTorRelais_750_530.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) ||
                    string.Equals(device.Type, "OblerioZeroConfig.Relais", StringComparison.CurrentCultureIgnoreCase))
                {
                    result.Add(new GalraTorRelais_750_530(device.HouseBasePath));
                }
                else
                {
                    result.Add(new GalraTorRelais(device.HouseBasePath));
                }
            }

            return result;
        }
        #endregion

        #region MemoryCloudRelais
        /// <summary>
        /// Caches the parsed addresses of one relay and parses them again only when HasFileChanged
        /// reports the "Address" field as changed in ListOfFileChanges.
        /// </summary>
        public class MemoryCloudRelais : GalraTorHelper.MemoryCloudDevice
        {
            public GalraTorRelais CloudRelais { get; set; }

            private GalraTorAddress _addressSet = null;
            public GalraTorAddress AddressSet 
            {
                get
                {
                    // The first get always loads; later gets reuse the cached object until the
                    // field changes.
                    if (_addressSet == null || CloudRelais.HasFileChanged("Address", listOfFileChanges: ListOfFileChanges))
                        _addressSet = CloudRelais.AddressSet;
                    return _addressSet;
                }
                set
                {
                    // The setter updates the cache and the stored field together, then queries
                    // HasFileChanged on "Address" with the getter's change list; the result is not
                    // used here.
                    _addressSet = value;
                    CloudRelais.AddressSet = value;
                    CloudRelais.HasFileChanged("Address", listOfFileChanges: ListOfFileChanges);
                }
            }



            private GalraTorAddress _addressReturn = null;
            public GalraTorAddress AddressReturn
            {
                get
                {
                    if (_addressReturn == null || CloudRelais.HasFileChanged("Address", listOfFileChanges: ListOfFileChanges))
                        _addressReturn = CloudRelais.AddressReturn;
                    return _addressReturn;
                }
                set
                {
                    _addressReturn = value;
                    CloudRelais.AddressReturn = value;
                    CloudRelais.HasFileChanged("Address", listOfFileChanges: ListOfFileChanges);
                }
            }



            public MemoryCloudRelais(GalraTorRelais cloudRelais) 
            {
                // Marks this cloud entry as an actor.
                Type = HouseBaseType.Actor;
                CloudRelais = cloudRelais;
            }
        }
        #endregion
    }

}
