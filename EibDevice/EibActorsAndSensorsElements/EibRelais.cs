/*
 * Connects a KNX/EIB switching relay to a stored HBRelais entry in both directions. Bus telegrams
 * on the return address update ProcValue and ActValue. The Prg scripts run only when the value
 * actually changes. Changes made on the house-base side are found by HasChanges, which polls
 * entries by priority. CheckForChanges then turns such a change into a GroupValueWrite telegram
 * for the set address. The two directions stay consistent because each side sets ProcValue and
 * ActValue equal before the other side looks at them.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using EibDevice;
using EibDevice.Address;
using EibDevice.DPT;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Sensors.Meteo;

namespace EibDevice.EibActorsAndSensorsElements
{
    public class EibRelais : HBRelais, IEibDeviceActor, IEibDeviceSensor
    {
        // only files that must be checked within this interval will be checked.
        // all files listed here will be checked in the interval defined here.
        private const int _lowPriorityTimeIntervalInMs = 3000;
        protected EibHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected EibHelper.PriorityFilesEmptyClass lowPriorityFiles;

        /// <summary>
        /// Per-instance clock for low-priority polling, while the name sets below are static and
        /// shared by all relays.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck;
        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;

        // Iteratormodel defining priority on change checking
        public EibRelais(string houseBasePath)
            : base(houseBasePath)
        {
            _lowPriorityTimeLastCheck = DateTime.Now;
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        public class HighPriorityFiles : EibHelper.PriorityFilesEmptyClass
        {
            public HighPriorityFiles()
            {

            }
            /// <summary>
            /// HasChanges passes the set gathered from this class by
            /// EibHelper.GetAllFieldsFromClass to HasFileChanged with a ".txt" extension on every
            /// call.
            /// </summary>
            public static string ProcValue = "ProcValue";
            public static string ActValue = "ActValue";
        }
        public class LowPriorityFiles : EibHelper.PriorityFilesEmptyClass
        {
            public LowPriorityFiles()
            {

            }
        }

        public EibGroupAddress AddressSet
        {
            get => new EibGroupAddress(ReadText("Address_Set"));
            set => WriteText("Address_Set", value.ToString());
        }

        public EibGroupAddress AddressReturn
        {
            get => new EibGroupAddress(ReadText("Address_Return"));
            set => WriteText("Address_Return", value.ToString());
        }

        public string AddressToLog => $"Set {AddressSet}; Ret {AddressReturn}";

        /// <summary>
        /// Only the return address is listened to; the set address is used only as the target of
        /// outgoing telegrams from CheckForChanges.
        /// </summary>
        public List<EibGroupAddress> GetGrpAddressToListen()
        {
            var retVal = new List<EibGroupAddress>();
            if (AddressReturn.Valid)
                retVal.Add(AddressReturn);
            return retVal;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            var retVal = new List<AllowedListEntry>();
            if (AddressReturn.Valid)
                retVal.Add(new AllowedListEntry
                {
                    Id = AddressReturn.ToInt(),
                    Mode = AllowedListEntry.ModeEnum.pass.ToString()
                });
            return retVal;
        }

        public DateTime HeartBeat
        {
            get => ReadDateTimeText("HeartBeat", DateTime.MinValue);
            set => WriteDateTimeText("HeartBeat", value);
        }

        public string DataPointType
        {
            get => ReadText("DataPointType", "1.000");
            set => WriteText("DataPointType", value);
        }

        public void UpdateDescription(string description, string productId)
        {
            var usedTitle = description;
            if (string.IsNullOrEmpty(description)) usedTitle = productId;
            // The "Licht" prefix is fixed; a null or empty description falls back to productId.
            Description = $"Licht {usedTitle}";
        }

        public void ProcessTelegram(EibData eibData)
        {
            if (!Exists() || Disabled)
                return;
            var laData = DptFactory.GetDptClass(DataPointType).FromRawData(eibData);
            // A payload that the configured type does not decode to a bool is ignored without
            // logging.
            if (!(laData is bool boolVal))
                return;

            LogAction($"Relais change received  [{AddressReturn}] desc[{Description}] -> {(boolVal ? "1":"0")}");

            WriteDateTimeText("ActTime", DateTime.Now, false);

            // Setting ProcValue here keeps CheckForChanges from seeing a difference, so a state
            // received from the bus is not echoed back as a new write.
            ProcValue = boolVal;
            if (ActValue != ProcValue)
            {
                ActValue = ProcValue;
                ExecutePrg();
            }
        }
        
        /// <summary>
        /// Returns true at the first changed entry. High-priority entries are checked on every
        /// call, low-priority ones only when forced or after the interval has passed.
        /// </summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // Built lazily from the first instance that calls this and then shared by every
            // EibRelais.
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = EibHelper.GetAllFieldsFromClass(highPriorityFiles);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = EibHelper.GetAllFieldsFromClass(lowPriorityFiles);

            foreach (var fileName in ListHighPriorityFiles)
            {
                if (HasFileChanged(fileName, ".txt", listOfFileChanges))
                    return true;
            }
            // Example: last check at 10:00:00.000; a call at 10:00:02.500 (2500 ms) skips the
            // low-priority entries, while one at 10:00:03.100 checks them.
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                // The timestamp is reset before checking, so the next low-priority pass waits a
                // full interval even if nothing changed now.
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (var fileName in ListLowPriorityFiles)
                {
                    if (HasFileChanged(fileName, ".txt", listOfFileChanges))
                        return true;
                }
            }
            return false;
        }

        /// <summary>
        /// Returns at most one telegram: when ProcValue written on the house-base side differs from
        /// ActValue, it syncs ActValue, runs the programs and encodes the new state for the set
        /// address.
        /// </summary>
        public List<EibData> CheckForChanges()
        {
            var retVal = new List<EibData>();
            if (!Exists() || Disabled)
                return retVal;
            var laUpdated = ProcValue;
            if (laUpdated != ActValue)
            {
                ActValue = laUpdated;
                LogAction($"Relais changed on HouseBase Addr[{AddressSet}] desc[{Description}] -> {(laUpdated ? "1" : "0")}");
                WriteDateTimeText("ActTime", DateTime.Now, false);
                ExecutePrg();
                var laData = DptFactory.GetDptClass(DataPointType).ToRawData(laUpdated);
                laData.EibAddressTo = AddressSet;
                laData.DataType = EibData.eDataType.GroupValueWrite;
                retVal.Add(laData);
            }
            return retVal;
        }

        /// <summary>
        /// Runs the generic "Prg" script first, then "Prg_On" or "Prg_Off" for the new state,
        /// passing 1 or 0; a script whose stored text is blank is skipped.
        /// </summary>
        protected void ExecutePrg()
        {
            var laValue = ActValue ? 1 : 0;
            var laPrgFileNames = "Prg";
            if (!string.IsNullOrWhiteSpace(ReadText(laPrgFileNames)))
                ScriptRunnerHelper.RunScript(this, laPrgFileNames, this, null, laValue);
            laPrgFileNames = laValue == 1 ? "Prg_On" : "Prg_Off";
            if (!string.IsNullOrWhiteSpace(ReadText(laPrgFileNames)))
                ScriptRunnerHelper.RunScript(this, laPrgFileNames, this, null, laValue);
        }

        /// <summary>
        /// Returns an empty list for a null or missing root; otherwise each relay passing the
        /// interface and device-address check is reopened as an EibRelais at the same path.
        /// </summary>
        public static List<EibRelais> FindRelaiss(HBRoot hbRoot, string interfaceName, string deviceAddress = "")
        {
            if (hbRoot == null || !hbRoot.Exists())
                return new List<EibRelais>();
            var founHouseBaseRelaiss = HBRelais.FindAll(hbRoot.HouseBasePath);
            var retVal = new List<EibRelais>();

            foreach (HBRelais relais in founHouseBaseRelaiss)
            {
                if (!EibHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, relais))
                    continue;
                retVal.Add(new EibRelais(relais.HouseBasePath));
            }

            return retVal;
        }

        string IEibDeviceSensor.Description
        {
            get => Description;
            set => Description = value;
        }
        string IEibDeviceSensor.DeviceAddress { get => DeviceAddress;
            set => DeviceAddress = value;
        }
        string IEibDeviceSensor.HouseBasePath => HouseBasePath;
    }
}
