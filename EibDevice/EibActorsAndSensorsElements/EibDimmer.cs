/*
 * Connects a dimmer stored as text files under a house-base path with EIB bus telegrams. Telegrams
 * from the bus are decoded as DPT 5.004 and stored in ProcValue and ActValue. CheckForChanges goes
 * the other way: when ProcValue differs from ActValue, it builds a telegram for the set address.
 * Both paths keep any nonzero level in LastOnValue and run the "Prg" script when the level
 * changes. HasChanges lets a poller check the watched files cheaply: high-priority files on every
 * call, low-priority files at most once every three seconds unless forced.
 */
using EibDevice.Address;
using EibDevice.DPT;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Actors;
using System;
using System.Collections;
using System.Collections.Generic;

namespace EibDevice.EibActorsAndSensorsElements
{
    public class EibDimmer : HBDimmer, IEibDeviceActor, IEibDeviceSensor
    {
        /// <summary>
        /// Priorityklasse für die schnellst zu prüfen Dateien
        /// </summary>
        public class HighPriorityFiles : EibHelper.PriorityFilesEmptyClass
        {
            /// <summary>
            /// These fields name the files that HasChanges checks on every call, because they hold
            /// the dimmer level.
            /// </summary>
            public static string ProcValue = "ProcValue";
            public static string ActValue = "ActValue";

            public HighPriorityFiles()
            {
            }
        }
        /// <summary>
        /// Priorityklasse für alle Dateien, die nur beim 1. und alle 3 Sekunden geprüft werden sollen
        /// </summary>
        public class LowPriorityFiles : EibHelper.PriorityFilesEmptyClass
        {
            /// <summary>
            /// Declares no fields of its own.
            /// </summary>
            public LowPriorityFiles()
            {
            }
        }

        private const int _lowPriorityTimeIntervalInMs = 3000;
        /// <summary>
        /// Starts at construction time, so an unforced HasChanges call reaches the low-priority
        /// files only after more than 3000 ms have passed.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        protected EibHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected EibHelper.PriorityFilesEmptyClass lowPriorityFiles;
        /// <summary>
        /// Static, so all dimmer instances share these sets; whichever instance first calls
        /// HasChanges fills them.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;

        public EibDimmer(string houseBasePath)
            : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        public EibGroupAddress AddressSet
        {
            // Read from the Address_SetValue file on every access, which returns a new
            // EibGroupAddress each time.
            get { return new EibGroupAddress(ReadText("Address_SetValue")); }
            set { WriteText("Address_SetValue", value.ToString()); }
        }

        public EibGroupAddress AddressReturn
        {
            get { return new EibGroupAddress(ReadText("Address_ReturnValue")); }
            set { WriteText("Address_ReturnValue", value.ToString()); }
        }

        public string AddressToLog
        {
            get
            {
                return $"Set {AddressSet}; Ret {AddressReturn}";
            }
        }

        /// <summary>
        /// Only the return address is listened to; the set address is only written to. Returns an
        /// empty list when the return address is invalid.
        /// </summary>
        public List<EibGroupAddress> GetGrpAddressToListen()
        {
            List<EibGroupAddress> result = new List<EibGroupAddress>();
            if (AddressReturn.Valid)
                result.Add(AddressReturn);
            return result;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> result = new List<AllowedListEntry>();
            if (AddressReturn.Valid)
                result.Add(new AllowedListEntry() { Id = AddressReturn.ToInt(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return result;
        }

        /// <summary>
        /// DateTime.MinValue is passed as the fallback for reading the text in the dd.MM.yyyy
        /// HH:mm:ss format.
        /// </summary>
        public DateTime HeartBeat { get { return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); } set { WriteDateTimeText("HeartBeat", value); } }

        public string DataPointType
        {
            get
            {
                // "5.004" is passed as the default when reading this value.
                return ReadText("DataPointType", "5.004");
            }

            set
            {
                WriteText("DataPointType", value);
            }
        }

        public void UpdateDescription(string description, string productId)
        {
            // Example: an empty description with productId "X1" gives "Dimmer X1".
            string txt = description;
            if (string.IsNullOrEmpty(description))
                txt = productId;
            Description = "Dimmer " + txt;
        }

        public void ProcessTelegram(EibData eibData)
        {
            if (!Exists()) return;
            if (Disabled) return;
            // The result is dynamic, and any result that is not a byte ends processing without
            // logging or writing anything.
            dynamic dpt = DptFactory.GetDptClass("5.004").FromRawData(eibData, null);
            if (!(dpt is byte)) 
                return;
            LogAction("Dimmer change received [" + AddressReturn?.ToString() + "] desc[" + Description + "] -> " + dpt);
            WriteDateTimeText("ActTime", DateTime.Now);
            // ProcValue is written along with ActValue, so the next CheckForChanges sees them
            // equal and does not send the bus value back out.
            ProcValue = dpt;
            if (ActValue != dpt)
            {
                // Only nonzero levels are kept, so if the level goes from 60 to 0, LastOnValue
                // stays 60.
                if (dpt > 0)
                    LastOnValue = dpt;
                ActValue = dpt;
                ExecutePrg();
            }
        }

        protected void ExecutePrg()
        {
            // The level is passed to the script as a float. The script runs only when the Prg file
            // holds non-blank text.
            float actValue = ActValue;
            var valueType = "Prg";
            string scriptToRun = ReadText(valueType);
            if (!string.IsNullOrWhiteSpace(scriptToRun))
                ScriptRunnerHelper.RunScript(this, valueType, this, null, actValue);
        }

        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // The sets are built lazily because they are static and are filled only once.
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = EibHelper.GetAllFieldsFromClass(highPriorityFiles);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = EibHelper.GetAllFieldsFromClass(lowPriorityFiles);

            // Stops at the first changed file. listOfFileChanges is passed through to every check.
            foreach (var attrSensorField in ListHighPriorityFiles)
                if (HasFileChanged(attrSensorField, ".txt", listOfFileChanges))
                    return true;

            // Example: if the last check was at time t, a call at t+2500 ms skips this block. A
            // call at t+3100 ms checks the files and resets the timestamp before the loop, even
            // when it returns early.
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (var attrSensorField in ListLowPriorityFiles)
                    if (HasFileChanged(attrSensorField, ".txt", listOfFileChanges))
                        return true;
            }

            return false;
        }

        public List<EibData> CheckForChanges()
        {
            var result = new List<EibData>();

            if (!Exists()) return result;
            if (Disabled) return result;

            // A ProcValue written on the house-base side that differs from ActValue counts as a
            // change to send to the bus.
            int v = ProcValue;

            if (v != ActValue)
            {
                if (v > 0)
                    LastOnValue = v;
                ActValue = v;

                LogAction("Dimmer changed on HouseBase [" + AddressSet?.ToString() + "] desc[" + Description + "] -> " + v);
                ExecutePrg();

                // The telegram goes to the set address, with the level encoded by
                // Dpt5_004_PercentU8.
                result.Add(new EibData() {
                    EibAddressTo = AddressSet,
                    DataBytes = Dpt5_004_PercentU8.GetBytes(v)
                });
            }

            return result;
        }

        /// <summary>
        /// Wraps every HBDimmer under the root that matches the interface and device address.
        /// Returns an empty list for a null or missing root.
        /// </summary>
        public static List<EibDimmer> FindDimmers(HBRoot hbRoot, string interfaceName, string deviceAddress = "")
        {
            List<EibDimmer> result = new List<EibDimmer>();
            if (hbRoot == null || !hbRoot.Exists())
                return result;

            foreach (var device in HBDimmer.FindAll(hbRoot.HouseBasePath))
            {
                if (EibHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, device))
                    result.Add(new EibDimmer(device.HouseBasePath));
            }

            return result;
        }

        #region IEibDeviceSensor Member

        /// <summary>
        /// These explicit interface members only forward to the inherited properties.
        /// </summary>
        string IEibDeviceSensor.Description
        {
            get { return Description; }
            set { Description = value; }
        }

        string IEibDeviceSensor.DeviceAddress
        {
            get { return DeviceAddress; }
            set { DeviceAddress = value; }
        }

        string IEibDeviceSensor.HouseBasePath
        {
            get { return HouseBasePath; }
        }

        #endregion
    }
}
