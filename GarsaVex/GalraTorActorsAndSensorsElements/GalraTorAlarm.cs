/*
 * Wraps an alarm element stored under a house-base path and turns incoming digital-input telegrams
 * into the on/off state of its Defekt alarm entry. When that state changes, it runs the configured
 * alarm or reset script. Settings such as Address and HeartBeat are kept as text entries through
 * the base class read/write helpers. HasChanges polls file changes, checking high-priority names
 * on every call and low-priority names at most once per second. CheckRules advances each entry's
 * lock timer before subclasses add their own rules, and FindAlarms builds the matching subclass
 * for each stored alarm element by its type name.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using HouseBaseData.LocalFunction;
using HouseBaseData.Sensors;
using GarsaVex.DataStructure;
using GarsaVex.DataStructure.Tcp;
using GarsaVex.Helper;

namespace GarsaVex.GalraTorActorsAndSensorsElements
{
    /// <summary>class GalraTorAlarm</summary>
    public class GalraTorAlarm: HBAlarm, IGarsaVexSensor, IGarsaVex, ILocalFunctionSensor, IGarsaVexActor, IGarsaVexWithRules
    {
        /// <summary>
        /// Built in the constructor with the two alarm program names; IsLocalFunctionSupported and
        /// GetLocalFunctionMap only forward to it.
        /// </summary>
        private readonly LocalFunctionSensor _localFunctionSensor;
        public static string ELEMENT_TYPE = "GalraTor.Alarm";

        /// <summary>
        /// HasChanges takes its high-priority file names from the fields that
        /// GalraTorHelper.GetAllFieldsFromClass finds on this instance.
        /// </summary>
        public class HighPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
        }

        /// <summary>
        /// Source of the low-priority file names, read the same way as HighPriorityFiles.
        /// </summary>
        public class LowPriorityFiles : GalraTorHelper.PriorityFilesEmptyClass
        {
        }

        /// <summary>
        /// These static caches are shared by every instance. They are filled on the first
        /// HasChanges call by whichever instance makes it, and then reused by all.
        /// </summary>
        protected static HashSet<string> ListHighPriorityFiles = null;
        protected static HashSet<string> ListLowPriorityFiles = null;
        /// <summary>
        /// Minimum gap between two low-priority scans in HasChanges, unless forceNoPriorityCheck is
        /// set.
        /// </summary>
        private const int _lowPriorityTimeIntervalInMs = 1000;
        /// <summary>
        /// Starts at construction time, so the first unforced low-priority scan happens only after
        /// at least one second.
        /// </summary>
        private DateTime _lowPriorityTimeLastCheck = DateTime.Now;

        protected GalraTorHelper.PriorityFilesEmptyClass highPriorityFiles;
        protected GalraTorHelper.PriorityFilesEmptyClass lowPriorityFiles;

        /// <summary>constructor</summary>
        public GalraTorAlarm(string houseBasePath): base(houseBasePath)
        {
            highPriorityFiles = new HighPriorityFiles();
            lowPriorityFiles = new LowPriorityFiles();
            // Rule-check interval exposed through IGarsaVexWithRules.TimeToCheck.
            TimeToCheck = TimeSpan.FromSeconds(10);
            // These are the two program names this alarm maps to local functions.
            _localFunctionSensor = new LocalFunctionSensor(houseBasePath, new List<string> {"Prg_Alarm1", "Prg_Alarm1Reset"});
        }

        /// <summary>Address of sensor to read</summary>
        public GalraTorAddress Address
        {
            get
            {
                // The address is parsed anew from the "Address" text entry on every read, with an
                // empty string as the default. The setter stores its ToString form.
                GalraTorAddress address = new GalraTorAddress();
                return address.Parse(ReadText("Address", ""));
            }

            set { WriteText("Address", value.ToString()); }
        }

        #region Interface IGarsaVex

        string IGarsaVex.Description
        {
            get => Description;
            set => Description = value;
        }

        string IGarsaVex.DeviceAddress
        {
            get => DeviceAddress;
            set => DeviceAddress = value;
        }

        string IGarsaVex.HouseBasePath => HouseBasePath;
        

        #endregion

        #region Interface IGarsaVexSensor

        /// <summary>Address of sensor to read</summary>
        public GalraTorAddress AddressSet
        {
            // AddressSet and AddressReturn use the same "Address" entry as Address, so writing any
            // one of the three changes all of them.
            get
            {
                GalraTorAddress address = new GalraTorAddress();
                return address.Parse(ReadText("Address", ""));
            }

            set { WriteText("Address", value.ToString()); }
        }

        /// <summary>Address of sensor to read</summary>
        public GalraTorAddress AddressReturn
        {
            get
            {
                GalraTorAddress address = new GalraTorAddress();
                return address.Parse(ReadText("Address", ""));
            }

            set { WriteText("Address", value.ToString()); }
        }

        /// <summary>"192.168.1.1:90"</summary>
        public List<GalraTorAddress> GetAddressToListen()
        {
            // The list always holds exactly one item, the current Address.
            List<GalraTorAddress> addrList = new List<GalraTorAddress>();
            addrList.Add(Address);
            return addrList;
        }

        /// <summary>Get AllowedList</summary>
        public List<AllowedListEntry> GetAllowedList()
        {
            List<AllowedListEntry> list = new List<AllowedListEntry>();
            // The element's own address is entered with mode "pass", the enum name as text.
            list.Add(new AllowedListEntry {Id = Address.GetOblerioAddress(), Mode = AllowedListEntry.ModeEnum.pass.ToString()});
            return list;
        }


        /// <summary>HeartBeat</summary>
        public DateTime HeartBeat
        {
            // Parsed with the format dd.MM.yyyy HH:mm:ss, falling back to DateTime.MinValue.
            get { return ReadDateTimeText("HeartBeat", DateTime.MinValue, "dd.MM.yyyy HH:mm:ss"); }
            set { WriteDateTimeText("HeartBeat", value); }
        }


        /// <summary>compute the description</summary>
        public void UpdateDescription(string description, string productId)
        {
            var newDescription = description;
            // A null or empty description falls back to the product id, for example ("", "X")
            // gives Description "X".
            if (string.IsNullOrEmpty(description)) newDescription = productId;
            Description = newDescription;
        }

        #endregion

        #region process telegramm

        public void ProcessTelegram(OblerioData oblerioData)
        {
            // A missing or disabled element ignores the telegram entirely, and
            // ProcessSpecificTelegram is not called either.
            if (!Exists() || Disabled) return;

            if (oblerioData is OblerioDiEventFromOblerio e)
            {
                LogAction("Alarm change received [" + Address + "] -> Action:" + e.Aktion);

                const AlarmType entryKey = AlarmType.Defekt;
                // The Defekt entry is created on demand here because ReceiveAlarm indexes
                // AlarmEntries directly.
                if (!AlarmEntries.ContainsKey(entryKey)) CreateAlarmEntry(entryKey);
                // Any Aktion other than Press or Release leaves the entry unchanged, but the
                // telegram still reaches ProcessSpecificTelegram.
                if (e.Aktion == EAktionDi.Press)
                {
                    AlarmEntries[entryKey].IsAlarmOn = true;
                    ReceiveAlarm(true);
                }
                else if (e.Aktion == EAktionDi.Release)
                {
                    AlarmEntries[entryKey].IsAlarmOn = false;
                    ReceiveAlarm(false);
                }
            }
            else if (oblerioData is OblerioDiStateFromOblerio oblerio)
            {
                LogAction("Alarm state received [" + Address + "] -> Action:" + oblerio.State);

                const AlarmType entryKey = AlarmType.Defekt;
                if (!AlarmEntries.ContainsKey(entryKey)) CreateAlarmEntry(entryKey);
                // A state telegram sets the level directly rather than reporting an edge.
                AlarmEntries[entryKey].IsAlarmOn = oblerio.State;
                ReceiveAlarm(oblerio.State);
            }
            else
            {
                // Unknown telegram types are only logged, and the subclass hook below still sees
                // them.
                LogAction("ERROR Sensor change received [" + Address + "] unknown data-> " + oblerioData.ToByteArray());
            }

            // Runs for every telegram that got past the Exists/Disabled guard, whatever its type.
            ProcessSpecificTelegram(oblerioData);
        }

        public virtual void ProcessSpecificTelegram(OblerioData oblerioData)
        {
        }

        #endregion

        #region handle alarm

        /// <summary>
        /// Holds the last level accepted by ReceiveAlarm so that scripts run only on a change.
        /// </summary>
        bool _currentAlarmOn = false;

        /// <summary>allow calling process</summary>
        public void ReceiveAlarm(bool alarmOn)
        {
            const AlarmType entryKey = AlarmType.Defekt;
            // While the lock time is not zero, the call is dropped before _currentAlarmOn is
            // touched, so the same change is acted on again once the lock has expired.
            if (Math.Abs(AlarmEntries[entryKey].LockTimeInSec) > 0.01) return;

            if (alarmOn)
            {
                // The program name is itself looked up as a text entry, and a script runs only if
                // that entry has text. For example, the first Press with _currentAlarmOn false
                // runs the alarm script, a second Press runs nothing, and a Release then runs the
                // reset script.
                var prg = ReadText(AlarmEntries[entryKey].PrgAlarmName, string.Empty);
                if (!string.IsNullOrEmpty(prg))
                {
                    // run only in change case
                    if (!_currentAlarmOn)
                    {
                        ScriptRunnerHelper.RunScript(this, AlarmEntries[entryKey].PrgAlarmName, this);
                    }
                }

                // Updated even when no alarm program is configured, so the edge tracking stays in
                // step with the input.
                _currentAlarmOn = true;
            }
            else
            {
                var prg = ReadText(AlarmEntries[entryKey].PrgAlarmResetName, string.Empty);
                if (!string.IsNullOrEmpty(prg))
                {
                    // run only in change case
                    if (_currentAlarmOn)
                    {
                        ScriptRunnerHelper.RunScript(this, AlarmEntries[entryKey].PrgAlarmResetName, this);
                    }
                }

                // Set to false even without a reset program, so the next alarm counts as a change.
                _currentAlarmOn = false;
            }
        }

        #endregion

        /// <summary>has file changes</summary>
        public bool HasChanges(bool forceNoPriorityCheck = false, Hashtable listOfFileChanges = null)
        {
            // The caches are filled lazily here, once for all instances.
            if (ListHighPriorityFiles == null)
                ListHighPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(highPriorityFiles, null);
            if (ListLowPriorityFiles == null)
                ListLowPriorityFiles = GalraTorHelper.GetAllFieldsFromClass(lowPriorityFiles, null);

            // Each name is checked as a ".txt" file, and the first change found returns true at
            // once.
            foreach (var highPriorityFileString in ListHighPriorityFiles)
            {
                if (HasFileChanged(highPriorityFileString, ".txt", listOfFileChanges))
                {
                    return true;
                }
            }

            // For example, if the last scan was at t0, a call at t0+0.5 s skips the low-priority
            // files and a call at t0+1.2 s scans them.
            if (forceNoPriorityCheck ||
                (DateTime.Now - _lowPriorityTimeLastCheck).TotalMilliseconds > _lowPriorityTimeIntervalInMs)
            {
                // The timestamp is reset before scanning, so an early return of true still starts
                // a new interval.
                _lowPriorityTimeLastCheck = DateTime.Now;
                foreach (var lowPriorityFileString in ListLowPriorityFiles)
                {
                    if (HasFileChanged(lowPriorityFileString, ".txt", listOfFileChanges))
                    {
                        return true;
                    }
                }
            }

            return false;
        }


        /// <summary>handle changes</summary>
        public List<OblerioData> CheckForChanges()
        {
            List<OblerioData> dataList = new List<OblerioData>();
            // Returns an empty list, not null, for a missing or disabled element.
            if (!Exists() || Disabled) return dataList;
            CheckForSpecificChanges(dataList);
            return dataList;
        }

        /// <summary>handle changes</summary>
        public virtual void CheckForSpecificChanges(List<OblerioData> dataList)
        {
        }

        public new static List<GalraTorAlarm> FindAlarms(HouseBaseData.HBRoot hbRoot, string deviceAddress,
            string interfaceName)
        {
            // A null or missing root gives an empty list.
            if (hbRoot == null || !hbRoot.Exists()) return new List<GalraTorAlarm>();
            List<GalraTorAlarm> alarmIOList = new List<GalraTorAlarm>();
            // All stored alarm elements are loaded, then filtered by interface name and device
            // address.
            List<HBAlarm> alarmElements = HBAlarm.FindAll(hbRoot.HouseBasePath);
            foreach (var element in alarmElements)
            {
                if (!GalraTorHelper.CheckInterfaceAndDeviceAddress(interfaceName, deviceAddress, element))
                    continue;

                // Subclass types are matched by suffix, and legacy zero-config type names by exact
                // match; anything else becomes a plain GalraTorAlarm.
                if (element.Type.EndsWith(GalraTorActorsAndSensorsElements.HardcodedWithHardwareDetection
                        .GalraTorAlarm_750_430.ELEMENT_TYPE, StringComparison.CurrentCultureIgnoreCase)
                    || string.Equals(element.Type, "OblerioZeroConfig.Alarm", StringComparison.CurrentCultureIgnoreCase))
                {
                    alarmIOList.Add(new HardcodedWithHardwareDetection.GalraTorAlarm_750_430(element.HouseBasePath));
                }
                else if (element.Type.EndsWith(GalraTorActorsAndSensorsElements.Dali.GalraTorAlarm_DaliMSensor.ELEMENT_TYPE,
                             StringComparison.CurrentCultureIgnoreCase)
                         || string.Equals(element.Type, "OblerioZeroConfig.MovementDaliMSensor",
                             StringComparison.CurrentCultureIgnoreCase))
                {
                    alarmIOList.Add(new Dali.GalraTorAlarm_DaliMSensor(element.HouseBasePath));
                }
                else if (element.Type.EndsWith(GalraTorActorsAndSensorsElements.Dali.GalraTorAlarm_Dali2Sensor.ELEMENT_TYPE,
                             StringComparison.CurrentCultureIgnoreCase))
                {
                    alarmIOList.Add(new Dali.GalraTorAlarm_Dali2Sensor(element.HouseBasePath));
                }
                else
                {
                    // Fallback for any type not matched above. Branch order matters, because the
                    // first match decides the class.
                    alarmIOList.Add(new GalraTorAlarm(element.HouseBasePath));
                }
            }

            return alarmIOList;
        }

        #region Interface Io.IGarsaVexWithRules

        /// <summary>last check interval pointer</summary>
        public DateTime LastCheckedDateTime { get; set; }

        /// <summary>last check time</summary>
        public TimeSpan TimeToCheck { get; set; }


        /// <summary>check rules and do actions</summary>
        public List<OblerioData> CheckRules()
        {
            // Lock timers are advanced before the subclass rules run, so those rules and later
            // ReceiveAlarm calls see the current lock state.
            foreach (var entry in AlarmEntries)
            {
                entry.Value.UpdateLockTime();
            }

            List<OblerioData> dataList = new List<OblerioData>();
            CheckForSpecificRules(dataList);
            return dataList;
        }

        /// <summary>check rules and do actions</summary>
        public virtual void CheckForSpecificRules(List<OblerioData> dataList)
        {
        }

        #endregion

        #region Interface Io.LocalFunctionSensor

        /// <summary>Informs if this class support the conversation to a local function </summary>
        /// <returns>IsLocalFunctionSupported</returns>
        public bool IsLocalFunctionSupported => _localFunctionSensor.IsLocalFunctionSupported;

        /// <summary>Informs if this class support the conversation to a local function </summary>
        /// <returns></returns>
        public List<LocalFunctionMapEntry> GetLocalFunctionMap()
        {
            // Only forwards to the local-function helper built in the constructor.
            return _localFunctionSensor.GetLocalFunctionMap();
        }

        #endregion
    }
}
