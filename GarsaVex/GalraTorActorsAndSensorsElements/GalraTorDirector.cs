/*
 * Keeps a heating setpoint device in step with its HouseBase files. Incoming Oblerio telegrams
 * update the stored setpoint and valve position. File polling is split into a high-priority set
 * checked on every call and a low-priority set checked at most every 3000 ms. Setpoint changes and
 * cooling/window rule results become outgoing telegrams, sent only when they differ from the last
 * value. The nested MemoryCloudDirector caches the parsed address and re-reads it when the
 * "Address" file changes. FindDirectors builds the matching director instances from the HouseBase
 * tree.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using ScriptRunner;
using HouseBaseData;
using HouseBaseData.Actors;
using HouseBaseData.Enum;
using GarsaVex.Helper;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.DataStructure;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    public class GalraTorDirector : HBDirector, IGarsaVexActor, IGarsaVex, IGarsaVexWithRules
    {
        public System.DateTime LastCheckedDateTime { get; set; }

        public TimeSpan TimeToCheck { get; set; }

        public static string ELEMENT_TYPE = "GalraTor.Director";
        /// <summary>
        /// Static, so these sets are built once, from the priority objects of whichever instance
        /// first reaches HasChanges, and are then reused by every instance.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityFiles = null;
        private readonly MemoryCloudDirector _memoryCloudDirector;
        /// <summary>
        /// Minimum gap between two low-priority file scans in HasChanges, unless the caller forces
        /// the scan.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 3000;
        protected GarsaVex.Helper.GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GarsaVex.Helper.GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;
        /// <summary>
        /// Starts at construction time, so the first low-priority scan happens only once 3000 ms
        /// have passed, unless forceNoPriorityCheck is set.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;
        /// <summary>
        /// Last DirectorsDisabled value put into a telegram by CheckRules. It starts false, so a
        /// window rule that is false on the first pass sends nothing, while one that is true sends
        /// one telegram.
        /// </summary>
        private bool _isDirectorsDisabledFlag = false;


        public GalraTorDirector(string houseBasePath) : base(houseBasePath)
        {
            _memoryCloudDirector = new MemoryCloudDirector(this);
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
            LastCheckedDateTime = DateTime.Now;
            // Random.Next excludes its upper bound, so each instance gets a check interval between
            // 2000 and 4999 ms.
            TimeToCheck = TimeSpan.FromMilliseconds(new Random().Next(2000, 5000));
        }

        string IGarsaVex.Description { get => Description; set => Description = value; }

        string IGarsaVex.DeviceAddress { get => DeviceAddress; set => DeviceAddress = value; }

        string IGarsaVex.HouseBasePath => HouseBasePath;

        /// <summary>
        /// AddressSet and AddressReturn read and write the same "Address" file, so both always hold
        /// the same address, and every get parses the file again.
        /// </summary>
        public GalraTorAddress AddressSet { get => new GalraTorAddress().Parse(ReadText("Address", "")); set => WriteText("Address", value.ToString(), false); }

        public GalraTorAddress AddressReturn { get => new GalraTorAddress().Parse(ReadText("Address", "")); set => WriteText("Address", value.ToString(), false); }

        /// <summary>
        /// Collect list of GalraTorAddresses. 
        /// Which addresses telegrams are received by this device.
        /// </summary>
        /// <returns></returns>
        public List<GalraTorAddress> GetAddressToListen()
        {
            List<GalraTorAddress> list = new List<GalraTorAddress>();
            list.Add(AddressReturn);
            return list;
        }
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> list = new List<AllowedListEntry>();
            // One pass entry built from the return address, matching the single address returned
            // by GetAddressToListen.
            list.Add(new AllowedListEntry { Id = AddressReturn.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString() });
            return list;
        }


        /// <summary>
        /// DateTime.MinValue is returned when no heartbeat has been stored yet.
        /// </summary>
        public DateTime HeartBeat { get => ReadDateTimeText("HeartBeat", DateTime.MinValue); set => WriteDateTimeText("HeartBeat", value); }

        public void UpdateDescription(string description, string productId)
        {
            string descr = description;
            // A null or empty description falls back to the product id, e.g. description "" and
            // productId "X1" give "Sollwert X1".
            if (string.IsNullOrEmpty(description))
                descr = productId;
            Description = $"Sollwert {descr}";
        }

        /// <summary>
        /// Parses the oblerio data to apply changes on the HouseBase. 
        /// Does it apply only if there is a cange. Applies the rule "Rule_Input" before changing.
        /// If changes, ActTime is set and prg_input is executed.
        /// </summary>
        /// <param name="oblerioData"></param>
        public void ProcessTelegram(OblerioData oblerioData)
        {
            // Telegrams for a missing or disabled director are dropped, and
            // ProcessSpecificTelegram is not called for them.
            if (!Exists() || Disabled) return;
            if (oblerioData is OblerioConfig oblerioConfig && oblerioConfig.ConfigFunction == EConfigFunction.DirectorsSolltemperatur)
            {
                var parsedValue = oblerioConfig.EventDataAsFloat;
                float newValue;
                string ruleInput = RuleInput;
                if (!string.IsNullOrWhiteSpace(ruleInput))
                {
                    // Rule_Input gets the received float as its value, and its float result
                    // replaces it before the comparison below.
                    newValue = ScriptRunnerWrapper.EvalFloat(HouseBaseRootOrBestGuess, ruleInput, null, parsedValue);
                    LogAction($"Director apply Rule_Input on received value. [{_memoryCloudDirector.AddressReturn}] -> Before {parsedValue} after {newValue}");
                }
                else
                {
                    newValue = parsedValue;
                }
                LogAction($"Director change received [{_memoryCloudDirector.AddressReturn}] -> from {ProcValue} to {newValue}");

                // The comparison is against ActValue with a 0.1 threshold, e.g. ActValue 21.0
                // ignores 21.05 but applies 21.2. Setting ProcValue and ActValue together means
                // the next CheckForChanges finds no difference and sends no SetStellWert back for
                // this value.
                if (Math.Abs(ActValue - newValue) > 0.1f)
                {
                    ProcValue = newValue;
                    ActValue = newValue;
                    ActTime = DateTime.Now;
                    ExecutePrg();
                }
            }
            else if (oblerioData is OblerioActorEvent oblerioActorEvent && oblerioActorEvent.Function == EFunktionEvent.GetStellWert)
            {
                // Valve position feedback; it is stored directly with no threshold and does not
                // run Prg_Input.
                ValveInPercent = oblerioActorEvent.EventData1;
            }

            // Runs for every telegram that passed the existence check, including ones neither
            // branch above handled.
            ProcessSpecificTelegram(oblerioData);
        }

        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }

        /// <summary>
        /// Traverses all files and compares the file date with the time on last call.
        /// Distinction between high and low priority files. The high priority files are always be processed. The low priority files only every 3000ms.
        /// </summary>
        /// <returns></returns>
        public bool HasChanges(bool forceNoPriorityCheck = false, System.Collections.Hashtable listOfFileChanges = null)
        {
            // Filled lazily on first use from the fields of the priority objects.
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = GarsaVex.Helper.GalraTorHelper.GetAllFieldsFromClass(highPriorityFiles);

            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = GarsaVex.Helper.GalraTorHelper.GetAllFieldsFromClass(lowPriorityFiles);

            foreach (string file in ListHighPriorityFiles)
            {
                // Returns on the first changed file, so the remaining files are not checked in
                // this call.
                if (HasFileChanged(file, ".txt", listOfFileChanges))
                {
                    return true;
                }
            }

            // A high-priority hit returns before this point, so the low-priority timer is not
            // reset then. The timer is reset before scanning, so a found change still counts as a
            // completed scan.
            if (forceNoPriorityCheck || (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (string file in ListLowPriorityFiles)
                {
                    if (HasFileChanged(file, ".txt", listOfFileChanges))
                    {
                        return true;
                    }
                }
            }

            return false;
        }

        /// <summary>
        /// Parses all changable values. Compares the difference between old and new values with ".1" or ".0," and if there is a significant change,
        /// and if the limits in min and max don't disturb. If there is a changes within the value prg_input is executed and the output values from prg
        /// are added to   a list. The list is given back.
        /// </summary>
        /// <returns></returns>
        public List<OblerioData> CheckForChanges()
        {
            var dataList = new List<OblerioData>();
            if (!Exists() || Disabled) return dataList;

            // Values are rounded to one decimal before clamping. With Min 15 and Max 28: ProcValue
            // 12.34 becomes 12.3 and is then raised to 15, 30 becomes 28, and 0 stays 0 because
            // the minimum applies only to positive values. A limit of 0 or less disables that
            // limit.
            float procValueRounded = (float)Math.Round(ProcValue, 1);
            float minValueRounded = (float)Math.Round(MinValue, 1);
            float maxValueRounded = (float)Math.Round(MaxValue, 1);
            if (minValueRounded > 0 && procValueRounded > 0 && procValueRounded < minValueRounded)
                procValueRounded = minValueRounded;
            if (maxValueRounded > 0 && procValueRounded > maxValueRounded)
                procValueRounded = maxValueRounded;

            // Only ActValue takes the clamped value, and ProcValue keeps what was written. The
            // telegram therefore carries the clamped value, and later calls compare against it.
            if (Math.Abs(procValueRounded - ActValue) > 0.1f)
            {
                ActValue = procValueRounded;
                LogAction($"Director changed on HouseBase Addr[{_memoryCloudDirector.AddressSet?.ToString()}] desc[{Description}] -> {procValueRounded.ToString()}");
                ActTime = DateTime.Now;
                ExecutePrg();
                // The address comes from the AddressSet property, which re-reads the file, while
                // the log lines use the cached copy.
                var telegram = new OblerioActorEvent(AddressSet, EFunktionEvent.SetStellWert, procValueRounded);
                dataList.Add(telegram);
            }

            // Runs even when the director's value did not change, so derived types can add their
            // own telegrams.
            CheckForSpecificChanges(dataList);
            return dataList;
        }
        
        public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        {
        }

        

        public List<OblerioData> CheckRules()
        {
            var dataList = new List<OblerioData>();
            if (!Exists() || Disabled) return dataList;

            try
            {
                // An empty CoolRule counts as false, which means heating.
                var rule = CoolRule;
                bool evalBool;
                if (!string.IsNullOrWhiteSpace(rule))
                {
                    evalBool = ScriptRunnerWrapper.EvalBool(HouseBaseRootOrBestGuess, rule);
                }
                else
                {
                    evalBool = false;
                }

                // The flags are refreshed on every call, but a DirectorsHeizenKuehlen telegram (1
                // cooling, 0 heating) is sent only when the result differs from LastIsCooling.
                IsCooling = evalBool;
                IsHeating = !evalBool;
                if (evalBool != LastIsCooling)
                {
                    dataList.Add(new OblerioConfig(_memoryCloudDirector.AddressSet, true, EConfigFunction.DirectorsHeizenKuehlen, (byte)(evalBool ? 1 : 0)));
                    LogAction($"Director changed isCooling Addr[{_memoryCloudDirector.AddressSet?.ToString()}] desc[{Description}] -> {evalBool.ToString()}");
                    LastIsCooling = evalBool;
                }

                // The window rule result is compared with the in-memory flag, not with a stored
                // file value.
                var windowsRule = WindowRuleHeating;
                if (!string.IsNullOrWhiteSpace(windowsRule))
                {
                    evalBool = ScriptRunnerWrapper.EvalBool(HouseBaseRootOrBestGuess, windowsRule);
                }
                else
                {
                    evalBool = false;
                }

                // A DirectorsDisabled telegram (1 or 0) goes out only when the window rule result
                // changes.
                if (evalBool != _isDirectorsDisabledFlag)
                {
                    dataList.Add(new OblerioConfig(_memoryCloudDirector.AddressSet, true, EConfigFunction.DirectorsDisabled, (byte)(evalBool ? 1 : 0)));
                    LogAction($"Director changed isCooling Addr[{_memoryCloudDirector.AddressSet?.ToString()}] desc[{Description}] -> {evalBool.ToString()}");
                    _isDirectorsDisabledFlag = evalBool;
                }
            }
            catch (Exception ex)
            {
                // Telegrams added before the exception stay in the list, and CheckForSpecificRules
                // still runs afterwards.
                LogAction($"Director Addr[{_memoryCloudDirector.AddressSet?.ToString()}] desc[{Description}] -> Error while CheckWindowRuleHeating" + ex.ToString() + ex.Source);
            }

            CheckForSpecificRules(dataList);
            return dataList;
        }

        public void CheckForSpecificRules(List<OblerioData> dataList)
        {
        }

        /// <summary>
        /// Runs Prg_Input with the current ActValue; both callers set ActValue and ActTime first.
        /// </summary>
        private void ExecutePrg() => ScriptRunnerHelper.RunScript(this, "Prg_Input", this, value: ActValue);

        public static List<GalraTorDirector> FindDirectors(HBRoot hbRoot, string deviceAddress, string interfaceName)
        {
            // A null or missing root gives an empty list rather than an error.
            if (hbRoot == null || !hbRoot.Exists()) return new List<GalraTorDirector>();
            var foundDirectors = new List<GalraTorDirector>();
            // Each entry found under the root is kept only if its interface and device address
            // match.
            var result = FindAll(hbRoot.HouseBasePath);
            foreach (var entry in result)
            {
                if (!GarsaVex.Helper.GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, entry)) continue;
                // Entries whose type ends with the 750_504 type, and old "OblerioZeroConfig.Director"
                // entries, get the derived class. Every other matching entry gets the base
                // director.
                if (entry.Type.EndsWith(GalraTorDirector_750_504.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase) || string.Equals(entry.Type, "OblerioZeroConfig.Director", StringComparison.CurrentCultureIgnoreCase))
                {
                    foundDirectors.Add(new GalraTorDirector_750_504(entry.HouseBasePath));
                }
                else
                {
                    foundDirectors.Add(new GalraTorDirector(entry.HouseBasePath));
                }
            }
            return foundDirectors;
        }

        /// <summary>
        /// These strings are checked as file names, with the ".txt" extension, on every HasChanges
        /// call.
        /// </summary>
        public class HighPriorityFiles : GarsaVex.Helper.GalraTorHelper.PriorityFilesEmptyClass
        {
            public HighPriorityFiles() { }
            public static string ProcValue = nameof(ProcValue);
            public static string ActValue = nameof(ActValue);
        }

        /// <summary>
        /// These strings are checked as file names at most once per 3000 ms, or whenever a scan is
        /// forced.
        /// </summary>
        public class LowPriorityFiles : GarsaVex.Helper.GalraTorHelper.PriorityFilesEmptyClass
        {
            public LowPriorityFiles() { }
            public static string Parameter_I = nameof(Parameter_I);
            public static string Parameter_P = nameof(Parameter_P);
            public static string PWMCycleInMin = nameof(PWMCycleInMin);
            public static string ValveSave = nameof(ValveSave);
            public static string FeedbackValue = nameof(FeedbackValue);
            public static string ValveFinder = nameof(ValveFinder);
            public static string ValveOnFor10Min = nameof(ValveOnFor10Min);
        }

        /// <summary>
        /// Holds the director's addresses in memory so log lines and telegrams do not parse the
        /// "Address" file on every access.
        /// </summary>
        public class MemoryCloudDirector : GarsaVex.Helper.GalraTorHelper.MemoryCloudDevice
        {
            private GalraTorAddress _addressSet = null;
            private GalraTorAddress _addressReturn = null;

            public MemoryCloudDirector(GalraTorDirector cloudDirector)
            {
                Type = HouseBaseType.Director;
                CloudDirector = cloudDirector;
            }

            public GalraTorAddress AddressSet
            {
                get
                {
                    // The cached address is refreshed when nothing is cached yet or when the
                    // "Address" file reports a change.
                    if (_addressSet == null || CloudDirector.HasFileChanged("Address", listOfFileChanges: ListOfFileChanges)) _addressSet = CloudDirector.AddressSet;
                    return _addressSet;
                }

                set
                {
                    // The cache and the file are both updated, and the change check runs after the
                    // write.
                    _addressSet = value;
                    CloudDirector.AddressSet = value;
                    CloudDirector.HasFileChanged("Address", listOfFileChanges: ListOfFileChanges);
                }
            }

            public GalraTorAddress AddressReturn
            {
                get
                {
                    // Uses the same "Address" file as AddressSet, so both cached values follow the
                    // same file.
                    if (_addressReturn == null || CloudDirector.HasFileChanged("Address", listOfFileChanges: ListOfFileChanges)) _addressReturn = CloudDirector.AddressReturn;
                    return _addressReturn;
                }

                set
                {
                    _addressReturn = value;
                    CloudDirector.AddressReturn = value;
                    CloudDirector.HasFileChanged("Address", listOfFileChanges: ListOfFileChanges);
                }
            }

            public GalraTorDirector CloudDirector { get; set; }
        }
    }
}
