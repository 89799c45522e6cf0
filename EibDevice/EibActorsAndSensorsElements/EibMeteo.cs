/*
 * Represents a KNX/EIB measuring sensor on top of a stored HBMeteo entry, turning bus telegrams
 * into a float value. ProcessTelegram decodes the payload, either with the configured datapoint
 * type or by payload length, and assigns ActValue. The ActValue setter then optionally rewrites
 * the value with the AdjustRule script, stores it, runs the Prg_Input script, updates history and
 * evaluates triggers. FindMeteos builds instances from the house base, filtered by interface and
 * device address. The address and datapoint type are read from and written to the stored entry on
 * every access.
 */
using System;
using System.IO;
using System.Collections.Generic;
using EibDevice.Address;
using EibDevice.DPT;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Sensors;
using HouseBaseData.Sensors.Meteo;
using ScriptRunner;

namespace EibDevice.EibActorsAndSensorsElements
{
    public class EibMeteo : HBMeteo, IEibDeviceSensor
    {
        // only files that must be checked within this interval will be checked.
        // all files listed here will be checked in the interval defined here.
        private const int _lowPriorityTimeIntervalInMs = 1000;
        protected EibHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected EibHelper.PriorityFilesEmptyClass lowPriorityFiles;

        protected static HashSet<string> ListHighPriorityFiles;
        protected static HashSet<string> ListLowPriorityFiles;
        private DateTime _lowPriorityTimeLastCheck;

        // Iteratormodel defining priority on change checking
        public EibMeteo(string houseBasePath)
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
        }
        public class LowPriorityFiles : EibHelper.PriorityFilesEmptyClass
        {
            public LowPriorityFiles()
            {

            }
        }
        public EibGroupAddress Address
        {
            get => new EibGroupAddress(ReadText("Address"));
            set => WriteText("Address", value.ToString());
        }
        public string AddressToLog => string.Format("{0}", Address);

        /// <summary>
        /// Returns an empty list when the stored address is not valid, so an unconfigured sensor
        /// subscribes to nothing; GetAllowedList applies the same rule and adds a single pass
        /// entry.
        /// </summary>
        public List<EibGroupAddress> GetGrpAddressToListen()
        {
            var retVal = new List<EibGroupAddress>();
            if (Address.Valid)
                retVal.Add(Address);
            return retVal;
        }

        public List<AllowedListEntry> GetAllowedList()
        {
            var retVal = new List<AllowedListEntry>();
            if (Address.Valid)
                retVal.Add(new AllowedListEntry
                {
                    Id = Address.ToInt(),
                    Mode = AllowedListEntry.ModeEnum.pass.ToString()
                });
            return retVal;
        }

        public string DataPointType
        {
            // ProcessTelegram uses the length-based decoding only when this returns blank text, so
            // normally the "9.000" default or the stored type decides the decoding.
            get => ReadText("DataPointType", "9.000");
            set => WriteText("DataPointType", value);
        }

        public DateTime HeartBeat
        {
            get => ReadDateTimeText("HeartBeat", DateTime.MinValue);
            set => WriteDateTimeText("HeartBeat", value);
        }

        public override float ActValue
        {
            get => base.ActValue;
            set
            {
                // The stored value is the one after AdjustRule, so history, triggers and the
                // Prg_Input script all work with the adjusted number rather than the raw bus
                // value.
                float actVal = value;
                if (!string.IsNullOrWhiteSpace(AdjustRule))
                    actVal = ScriptRunnerWrapper.EvalFloat(Path.Combine(HouseBasePath, "..", "..", ".."), AdjustRule, null, value);
                WriteText("ActValue", $"{actVal}");
                if (!string.IsNullOrEmpty(PrgInput))
                    ScriptRunnerWrapper.RunScript(Path.Combine(HouseBasePath, "..", "..", ".."), this, "Prg_Input", null, null, actVal);
                UpdateHistoryValues();
                // ExecuteTriggers evaluates rules against the ActValue getter, so it comes after
                // WriteText.
                ExecuteTriggers();
                LastUpdate = DateTime.Now;
            }
        }

        public void UpdateDescription(string description, string productId)
        {
            var usedTitle = description;
            if (string.IsNullOrEmpty(description)) usedTitle = productId;
            // Example: an empty description with productId "X" gives the datapoint type's
            // ValueTypeName followed by " X".
            Description = $"{DptFactory.GetDptClass(DataPointType).ValueTypeName} {usedTitle}";
        }

        /// <summary>
        /// Runs each trigger's Prg script only on a false-to-true transition of its Rule, so a rule
        /// that stays true fires once until it turns false again.
        /// </summary>
        public void ExecuteTriggers()
        {
            try
            {
                if (!TriggersExists())
                    return;

                foreach (HBMeteoTriggers trigger in FindAllTriggers())
                {
                    if (string.IsNullOrWhiteSpace(trigger.Rule))
                        continue;
                    // BlockTime is in seconds. With BlockTime 60 and LastActivated 10:00:00, a
                    // check at 10:00:30 skips the rule without resetting Activated, while one at
                    // 10:01:01 evaluates it.
                    if (trigger.BlockTime > 0)
                    {
                        if (trigger.LastActivated.AddSeconds(trigger.BlockTime) > DateTime.Now)
                            continue;
                    }

                    if (ScriptRunnerWrapper.EvalBool(Path.Combine(HouseBasePath, "..", "..", ".."), trigger.Rule,
                        null, ActValue))
                    {
                        if (!trigger.Activated)
                        {
                            trigger.Activated = true;
                            trigger.LastActivated = DateTime.Now;
                            ScriptRunnerWrapper.RunScript(Path.Combine(HouseBasePath, "..", "..", ".."), trigger,
                                "Prg", null, null, ActValue);
                        }
                    }
                    else
                        trigger.Activated = false;
                }

            }
            catch (Exception ex)
            {
                // Any failure in a rule or script ends the remaining triggers for this update and
                // is logged, so it does not propagate into the ActValue setter.
                WriteEventLog("[ERR] Error executing triggers -> " + ex);
            }
        }

        public void ProcessTelegram(EibData eibData)
        {
            // Telegrams for a missing or disabled sensor are dropped before decoding, leaving
            // ActValue, history and triggers untouched.
            if (!Exists() || Disabled)
                return;
            var newValue = 0f;
            if (!string.IsNullOrWhiteSpace(DataPointType))
            {
                newValue = (float)DptFactory.GetDptClass(DataPointType).FromRawData(eibData);
            }
            else
            {
                // Fallback by payload length: 1 byte as DPT 5 unsigned, 2 as DPT 9 float, 3 as DPT
                // 10 and 4 as DPT 14 float.
                switch (eibData.DataBytes.Length)
                {
                    case 1:
                        newValue = Convert.ToSingle(new Dpt5_1ByteUnsigned().FromRawData(eibData));
                        break;
                    case 2:
                        newValue = (float)new Dpt9_2ByteFloat().FromRawData(eibData);
                        break;
                    case 3:
                        newValue = Convert.ToSingle(new Dpt10_3ByteUnsigned().FromRawData(eibData));
                        break;
                    case 4:
                        newValue = (float)new Dpt14_4ByteFloat().FromRawData(eibData);
                        break;
                    default:
                        LogAction($"ERROR Sensor change received  [{Address}] desc[{Description}] unknown data -> {eibData.EibDptDataToString()}");
                        // Any other length is logged and leaves ActValue unchanged.
                        return;
                }

            }
            LogAction($"Sensor change received  [{Address}] desc[{Description}] -> {newValue} {Unit}");
            ActValue = newValue;
        }
        /// <summary>
        /// Returns an empty list for a null or missing root; otherwise each stored meteo that
        /// passes the interface and device-address check is reopened as an EibMeteo at the same
        /// path.
        /// </summary>
        public static List<EibMeteo> FindMeteos(HBRoot hbRoot, string interfaceName, string deviceAddress = "")
        {
            if (hbRoot == null || !hbRoot.Exists())
                return new List<EibMeteo>();
            var foundHouseBaseMeteos = HBMeteo.FindAll(hbRoot.HouseBasePath);
            var retVal = new List<EibMeteo>();

            foreach (HBMeteo meteo in foundHouseBaseMeteos)
            {
                if (!EibHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, meteo))
                    continue;
                retVal.Add(new EibMeteo(meteo.HouseBasePath));
            }

            return retVal;
        }

        string IEibDeviceSensor.Description
        {
            get => Description;
            set => Description = value;
        }
        string IEibDeviceSensor.DeviceAddress { get => DeviceAddress; set => DeviceAddress = value; }
        string IEibDeviceSensor.HouseBasePath => HouseBasePath;
    }
}
