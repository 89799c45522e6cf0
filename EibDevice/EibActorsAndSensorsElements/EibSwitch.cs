/*
 * Links a stored switch entry to two bus group addresses, short and long, and runs the entry's
 * scripts when a telegram arrives on one of them. The settings properties go through ReadText and
 * WriteText on each access, so nothing is cached in the object. FindSwitches builds instances for
 * the stored switches that match an interface and device address. GetGrpAddressToListen and
 * GetAllowedList expose the valid addresses. ProcessTelegram decodes the payload with
 * DataPointType, requires a bool, picks the short or long branch by destination address, runs the
 * matching script according to the value option, and then logs.
 */
using System;
using System.Collections.Generic;
using EibDevice.Address;
using EibDevice.DPT;
using EibDevice.Helper;
using HouseBaseData;
using HouseBaseData.Sensors;

namespace EibDevice.EibActorsAndSensorsElements
{
    /// <summary>
    /// Control the on-off state of various devices, e.g. lights, motors, power plugs or heat control.
    /// </summary>
    public class EibSwitch : HBSwitch, IEibDeviceSensor
    {
        /// <summary>
        /// Selects which switch values trigger the script: only true, only false, or both.
        /// </summary>
        public enum PrgValueOptionEnum
        {
            Off = 0,
            On,
            OnAndOff
        }

        /// <summary>
        /// Each instance gets its own pair of priority file holders, and both are empty subclasses.
        /// </summary>
        public EibSwitch(string houseBasePath) : base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
        }

        public EibGroupAddress AddressShort
        {
            // Each get parses the stored text again, so every comparison in ProcessTelegram
            // re-reads the store.
            get => new EibGroupAddress(ReadText("Address_Short"));
            set => WriteText("Address_Short", value.ToString());
        }

        public EibGroupAddress AddressLong
        {
            get => new EibGroupAddress(ReadText("Address_Long"));
            set => WriteText("Address_Long", value.ToString());
        }

        public string AddressToLog => $"Short {AddressShort}; Long {AddressLong}";

        private const int _lowPriorityTimeIntervalInMs = 1000;
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        protected EibHelper.PriorityFilesEmptyClass highPriorityFiles, lowPriorityFiles;
        protected static HashSet<string> ListHighPriorityFiles, ListLowPriorityFiles;

        public PrgValueOptionEnum PrgShortValueOption
        {
            get
            {
                // Parsing ignores case, so "on" gives On. Missing or unparseable text falls back
                // to OnAndOff, so an unset option runs the script for both values.
                if (Enum.TryParse(ReadText("PrgShortValueOption"), true,
                        out PrgValueOptionEnum lightPrgShortValueOption))
                    return lightPrgShortValueOption;

                return PrgValueOptionEnum.OnAndOff;
            }
            set => WriteText("PrgShortValueOption", value.ToString());
        }

        public PrgValueOptionEnum PrgLongValueOption
        {
            get
            {
                if (Enum.TryParse(ReadText("PrgLongValueOption"), true,
                        out PrgValueOptionEnum lightPrgLongValueOption))
                    return lightPrgLongValueOption;

                return PrgValueOptionEnum.OnAndOff;
            }
            set => WriteText("PrgLongValueOption", value.ToString());
        }

        /// <summary>
        /// Only valid addresses are added, so a switch with neither address configured yields an
        /// empty list.
        /// </summary>
        public List<EibGroupAddress> GetGrpAddressToListen()
        {
            var listEibGroupAddress = new List<EibGroupAddress>();

            if (AddressShort.Valid) listEibGroupAddress.Add(AddressShort);

            if (AddressLong.Valid) listEibGroupAddress.Add(AddressLong);

            return listEibGroupAddress;
        }

        /// <summary>
        /// Mirrors GetGrpAddressToListen: each valid address becomes an entry whose Id comes from
        /// ToInt and whose Mode is "pass".
        /// </summary>
        public List<AllowedListEntry> GetAllowedList()
        {
            var list = new List<AllowedListEntry>();

            if (AddressShort.Valid)
                list.Add(new AllowedListEntry
                {
                    Id = AddressShort.ToInt(),
                    Mode = AllowedListEntry.ModeEnum.pass.ToString()
                });

            if (AddressLong.Valid)
                list.Add(new AllowedListEntry
                {
                    Id = AddressLong.ToInt(), Mode = AllowedListEntry.ModeEnum.pass.ToString()
                });

            return list;
        }

        /// <summary>
        /// Default type = 1.001
        /// </summary>
        public string DataPointType
        {
            // Falls back to "1.001" when unset, and ProcessTelegram uses this value to choose the
            // decoder.
            get => ReadText("DataPointType", "1.001");
            set => WriteText("DataPointType", value);
        }

        public DateTime HeartBeat
        {
            // Reads with the format dd.MM.yyyy HH:mm:ss and gives DateTime.MinValue as the
            // default.
            get => ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss");
            set => WriteDateTimeText("HeartBeat", value);
        }

        public void UpdateDescription(string description, string productId)
        {
            var newDescription = description;
            // A null or empty description falls back to productId, so ("", "X1") gives "Switch
            // X1".
            if (string.IsNullOrEmpty(description)) newDescription = productId;
            Description = $"Switch {newDescription}";
        }


        public void ProcessTelegram(EibData eibData)
        {
            // Telegrams for a missing or disabled switch are ignored without logging.
            if (!Exists() || Disabled) return;

            // The dynamic value can be tested and used as a bool below without knowing the DPT
            // class at compile time.
            dynamic myValue = DptFactory.GetDptClass(DataPointType).FromRawData(eibData);

            // Any non-boolean result ends processing, so a switch set to a non-boolean type never
            // runs a script.
            if (!(myValue is bool)) return;

            //short
            if (eibData.EibAddressTo as EibGroupAddress == AddressShort)
            {
                var resultText = string.Empty;
                // Without a Prg_Short script the method returns before logging, so nothing is
                // logged.
                if (string.IsNullOrWhiteSpace(Prg_Short)) return;

                // With option On and value false, no script runs, but the press is still logged
                // with an empty resultText.
                switch (PrgShortValueOption)
                {
                    case PrgValueOptionEnum.On:
                        if (myValue)
                        {
                            // The script receives 1 for true and 0 for false, and inside this
                            // guard the value is always true.
                            ScriptRunnerHelper.RunScript(this, "Prg_Short", this, null, myValue ? 1 : 0);
                            resultText = "Prg Executed with option [On]";
                        }
                        break;

                    case PrgValueOptionEnum.Off:
                        if (!myValue)
                        {
                            ScriptRunnerHelper.RunScript(this, "Prg_Short", this, null, myValue ? 1 : 0);
                            resultText = "Prg Executed with option [Off]";
                        }
                        break;

                    case PrgValueOptionEnum.OnAndOff:
                        // Runs for both true and false, passing the matching 1 or 0.
                        ScriptRunnerHelper.RunScript(this, "Prg_Short", this, null, myValue ? 1 : 0);
                        resultText = "Prg Executed with option [OnAndOff]";
                        break;

                    default:
                        // Reached only by a numeric value outside the three named ones, because
                        // Enum.TryParse accepts numeric strings such as "5".
                        throw new ArgumentOutOfRangeException();
                }

                LogAction(
                    $"Switch short press change received [{AddressShort}] desc[{Description}] -> {myValue} {resultText}");
            }
            // long
            else if (eibData.EibAddressTo as EibGroupAddress == AddressLong)
            {
                var resultText = string.Empty;
                // Follows the same rules as the short branch, using Prg_Long and
                // PrgLongValueOption. If both addresses are equal, only the short branch runs
                // because of the else-if.
                if (string.IsNullOrWhiteSpace(Prg_Long)) return;

                switch (PrgLongValueOption)
                {
                    case PrgValueOptionEnum.On:
                        if (myValue)
                        {
                            ScriptRunnerHelper.RunScript(this, "Prg_Long", this, null, myValue ? 1 : 0);
                            resultText = "Prg Executed with option [On]";
                        }
                        break;

                    case PrgValueOptionEnum.Off:
                        if (!myValue)
                        {
                            ScriptRunnerHelper.RunScript(this, "Prg_Long", this, null, myValue ? 1 : 0);
                            resultText = "Prg Executed with option [Off]";
                        }
                        break;

                    case PrgValueOptionEnum.OnAndOff:
                        ScriptRunnerHelper.RunScript(this, "Prg_Long", this, null, myValue ? 1 : 0);
                        resultText = "Prg Executed with option [OnAndOff]";
                        break;

                    default:
                        throw new ArgumentOutOfRangeException();
                }

                LogAction(
                    $"Switch long press change received [{AddressLong}] desc[{Description}] -> {myValue} {resultText}");
            }
        }

        public static List<EibSwitch> FindSwitches(HBRoot hbRoot, string interfaceName, string deviceAddress = "")
        {
            // A null or missing root yields an empty list instead of throwing.
            if (hbRoot == null || !hbRoot.Exists()) return new List<EibSwitch>();

            var found = new List<EibSwitch>();

            foreach (HBSwitch hBSwitch in FindAll(hbRoot.HouseBasePath))
            {
                // Switches whose interface or device address doesn't match are skipped.
                if (!EibHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, hBSwitch)) continue;
                // Each match is wrapped in a new EibSwitch built from its path, so settings come
                // from the store rather than from the HBSwitch object found.
                found.Add(new EibSwitch(hBSwitch.HouseBasePath));
            }

            return found;
        }

        #region IEIBDeviceSensorImplementation
        
        /// <summary>
        /// Explicit interface members forward to the inherited ones, so reads and writes through
        /// the interface reach the same values.
        /// </summary>
        string IEibDeviceSensor.Description
        {
            get => Description;
            set => Description = value;
        }

        string IEibDeviceSensor.DeviceAddress
        {
            get => DeviceAddress;
            set => DeviceAddress = value;
        }

        string IEibDeviceSensor.HouseBasePath => HouseBasePath;

        /// <summary>
        /// Empty marker subclasses, instantiated once per switch in the constructor.
        /// </summary>
        public class HighPriorityFiles : EibHelper.PriorityFilesEmptyClass
        {
        }

        public class LowPriorityFiles : EibHelper.PriorityFilesEmptyClass
        {
        }
        
        #endregion
    }
}
