/*
 * Wraps an alarm node whose values are stored as named text entries through the inherited ReadText
 * and WriteText helpers, and manages per-type alarm entries under that node. An AlarmEntry keeps
 * only its type, a back reference to the node and a countdown timestamp. Each of its properties
 * reads or writes an entry whose name is built from the AlarmType name, such as "Prg_Alarm1",
 * "Alarm1Mode" or "LockTimeInSec_Alarm1". AlarmEntries builds a cached map of the types whose
 * program entry exists, and CreateAlarmEntry marks that cache stale so the next read rebuilds it.
 * Setting Alarm1 or Alarm2 also recomputes the node-level "Alarm" flag as the OR of both.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData;
using HouseBaseData.Systems.ProcessControl;

namespace HouseBaseData.Sensors
{
    public class HBAlarm : HBSensor
    {
        /// <summary>
        /// Alarm schaltet bei Alarm auf 0
        /// </summary>
        public const string ALARM_MODE_NORMAL_CLOSED = "NC";
        /// <summary>
        /// Alarm schaltet bei Alarm auf 1
        /// </summary>
        public const string ALARM_MODE_NORMAL_OPEN = "NO";
        /// <summary>
        /// The member names, not their numbers, become the stored entry names (for example
        /// "Prg_Sabotage" or "Battery"), so renaming a member changes which entries are read and
        /// written.
        /// </summary>
        public enum AlarmType
        {
            Alarm1=0,
            Alarm2=1,
            TechAlarm=2,
            Sabotage=3,
            Battery=4,
            Alert=5,
            Defekt=6
        }
        /// <summary>
        /// NO and NC match the two mode constants above. AlarmMode parses stored text
        /// case-insensitively, so "nc" also reads as NC.
        /// </summary>
        public enum EAlarmMode
        {
            NO,
            NC,
            NormallyClosed
        }

        /// <summary>
        /// Set by CreateAlarmEntry; the next AlarmEntries read then discards the cached map and
        /// rebuilds it from storage.
        /// </summary>
        private bool _alarmEntriesReCreate;
        private Dictionary<AlarmType,AlarmEntry> _alarmEntries = null; 

        public HBAlarm(string houseBasePath) : base(houseBasePath)
        {
        }

        public HBAlarm() : base(HBNode.GetNode(Enum.HouseBaseType.Alarm).HouseBasePath)
        {
        }

        [Obsolete("Do not use static variables for houseBasePath!")]
        public static List<HBAlarm> FindAll()
        {
            return HBNode.GetNode(Enum.HouseBaseType.Alarm).SubNodes.Select(subNode => new HBAlarm(subNode.HouseBasePath)).ToList();
        }

        /// <summary>
        /// Creates one HBAlarm for each sub node of the alarm type node under the given root. Each
        /// object only wraps a path; no entries are read here.
        /// </summary>
        public static List<HBAlarm> FindAll(string houseBaseRoot)
        {
            return HBDevice.GetNode(Enum.HouseBaseType.Alarm, houseBaseRoot).SubNodes.Select(subNode => new HBAlarm(subNode.HouseBasePath)).ToList();
        }

        public virtual bool Alarm
        {
            // A missing entry falls back to 0, and any stored value other than 1 reads as false.
            get { return ReadIntegerText("Alarm", 0) == 1; }
            set { WriteText("Alarm", value ? "1" : "0"); }
        }

        public void CreateAlarmEntry(AlarmType alarmType)
        {
            var alarmEntry = new AlarmEntry(alarmType, this);
            alarmEntry.Create();
            // The new entry is not put into the cached map directly; the flag makes the next
            // AlarmEntries read pick it up from storage.
            _alarmEntriesReCreate = true;
        }

        public Dictionary<AlarmType, AlarmEntry> AlarmEntries
        {
            get
            {
                if (_alarmEntriesReCreate)
                {
                    _alarmEntries = null;
                    _alarmEntriesReCreate = false;
                }

                if (_alarmEntries == null)
                {
                    var alarmEntries=new Dictionary<AlarmType, AlarmEntry>();

                    // Probes every AlarmType and keeps only those whose "Prg_<type>" entry exists.
                    // Example: if only Prg_Alarm1 and Prg_Battery exist, the map has two keys. The
                    // returned dictionary is the cached instance itself.
                    foreach (AlarmType alarmType in System.Enum.GetValues(typeof(AlarmType)))
                    {
                        var alarmEntry = new AlarmEntry(alarmType, this);
                        if (alarmEntry.IsExists)
                        {
                            alarmEntries.Add(alarmType,alarmEntry);
                        }
                    }
                    _alarmEntries = alarmEntries;
                }
                return _alarmEntries;
            }
        }

        public class AlarmEntry
        {
            private readonly HBAlarm _hbAlarmNode;
            /// <summary>
            /// Starts at construction, so the first UpdateLockTime counts the time since this
            /// object was made. A cache rebuild creates new entries and so restarts this timer.
            /// </summary>
            private DateTime _lastRun=DateTime.Now;

            public AlarmEntry(AlarmType alarmType, HBAlarm hbAlarmNode)
            {
                AlarmType = alarmType;
                _hbAlarmNode = hbAlarmNode;
            }

            public AlarmType AlarmType { get; set; }

            /// <summary>
            /// Existence is decided by the program entry alone, not by the alarm or mode entries.
            /// </summary>
            public bool IsExists
            {
                get
                {
                    return _hbAlarmNode.ExistsText(PrgAlarmName);
                }
            }

            /// <summary>
            /// Writes empty program and reset entries, then alarm off, which for Alarm1 and Alarm2
            /// also recomputes the node-level "Alarm" from the other type. After that it writes
            /// mode NO and a lock time of 0.
            /// </summary>
            public void Create()
            {
                _hbAlarmNode.WriteText(PrgAlarmName, "");
                _hbAlarmNode.WriteText(PrgAlarmResetName, "");
                IsAlarmOn = false;
                AlarmMode = EAlarmMode.NO;
                LockTimeInSec = 0;
            }

            public string PrgAlarmName
            {
                get { return "Prg_" + AlarmType.ToString(); }
            }

            public string PrgAlarmResetName
            {
                get { return PrgAlarmName + "Reset"; }
            }

            public bool IsAlarmOn
            {
                get { return _hbAlarmNode.ReadIntegerText(AlarmType.ToString(), 0) == 1; }
                set
                {
                    _hbAlarmNode.WriteText(AlarmType.ToString(), value ? "1" : "0");
                    // Only these two types feed the aggregate. Example: setting Alarm1 to false
                    // while Alarm2 reads 1 keeps "Alarm" at 1. The other types leave "Alarm"
                    // untouched.
                    if (AlarmType == AlarmType.Alarm1 || AlarmType == AlarmType.Alarm2)
                    {
                        string otherType = AlarmType == AlarmType.Alarm1 ? AlarmType.Alarm2.ToString() : AlarmType.Alarm1.ToString();
                        if (value||_hbAlarmNode.ReadIntegerText(otherType, 0) == 1)
                        {
                            _hbAlarmNode.WriteText("Alarm", "1");
                        }
                        else
                        {
                            _hbAlarmNode.WriteText("Alarm", "0");
                        }
                    }
                }
            }

            public EAlarmMode AlarmMode
            {
                get
                {
                    EAlarmMode eAlarmMode;
                    // A missing entry defaults to "NO", and text that does not parse also yields
                    // NO.
                    if (System.Enum.TryParse(_hbAlarmNode.ReadText(AlarmType.ToString() + "Mode", ALARM_MODE_NORMAL_OPEN).Trim(), true, out eAlarmMode))
                    {
                        return eAlarmMode;
                    }
                    return EAlarmMode.NO;
                }
                set { _hbAlarmNode.WriteText(AlarmType.ToString() + "Mode", value.ToString()); }
            }

            /// <summary>
            /// Compares the trimmed current mode text with "Last&lt;type&gt;Mode", ignoring case.
            /// When they differ it stores the current text, so each change is reported once: an
            /// immediate second call returns false. Both entries default to "NO", so when both are
            /// missing no change is reported.
            /// </summary>
            public bool HasAlarmModeChanged()
            {
                var currentAlarmMode = _hbAlarmNode.ReadText(AlarmType.ToString() + "Mode", ALARM_MODE_NORMAL_OPEN).Trim();
                var lastAlarmMode = _hbAlarmNode.ReadText("Last" + AlarmType.ToString() + "Mode", ALARM_MODE_NORMAL_OPEN).Trim();

                if (!string.Equals(currentAlarmMode, lastAlarmMode, StringComparison.CurrentCultureIgnoreCase))
                {
                    _hbAlarmNode.WriteText("Last" + AlarmType.ToString() + "Mode", currentAlarmMode);
                    return true;
                }
                return false;
            }

            public float LockTimeInSec
            {
                get { return  _hbAlarmNode.ReadFloatText("LockTimeInSec_" + AlarmType.ToString(), 0); }
                set {  _hbAlarmNode.WriteText("LockTimeInSec_" + AlarmType.ToString(), value.ToString()); }
            }

            /// <summary>
            /// Counts the stored lock time down by the wall time elapsed since _lastRun. Example:
            /// stored 5.0 s and 0.3 s elapsed gives 4.7 s; the difference of 0.3 exceeds 0.1, so
            /// 4.7 is written and _lastRun is reset. With only 0.05 s elapsed nothing is written
            /// and _lastRun is kept, so the next call subtracts the accumulated time.
            /// </summary>
            public void UpdateLockTime()
            {
                float storedLockTimeInSec = LockTimeInSec;
                double myLockTimeInSec = storedLockTimeInSec;
                myLockTimeInSec -= DateTime.Now.Subtract(_lastRun).TotalMilliseconds/1000;
                // The countdown never goes below zero.
                if (myLockTimeInSec < 0) myLockTimeInSec = 0;
                // Changes of 0.1 s or less are not written yet and keep counting from the last
                // write, which limits file writes when called frequently.
                if (Math.Abs(storedLockTimeInSec - myLockTimeInSec) > 0.1)
                {
                    LockTimeInSec = (float)myLockTimeInSec;
                    _lastRun = DateTime.Now;
                }
                else if (myLockTimeInSec <= 0)
                {
                    // A remainder of 0.1 s or less is cleared once the lock has run out.
                    if (storedLockTimeInSec > 0)
                        LockTimeInSec = 0;
                    // Example: stored 0.08 s with 0.5 s elapsed clamps to 0. The difference of
                    // 0.08 is not above 0.1, so this branch writes 0 and restarts the timer.
                    _lastRun = DateTime.Now;
                }
            }

            public override string ToString()
            {
                // Reads the alarm state from storage on every call.
                return "Alarm " + AlarmType.ToString() + " is " + (IsAlarmOn ? "on" : "off");
            }
        }
    }
}
