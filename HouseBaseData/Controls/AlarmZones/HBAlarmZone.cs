/*
 * Maps one alarm zone folder in the HouseBase file tree onto typed properties, each of which reads
 * or writes a named text value through the HBNode helpers every time it is used. Nothing is
 * cached, so two reads can differ if the stored value changes in between. The static methods work
 * on the zones root folder given by AlarmPath, treating each child node as one zone, and compare a
 * saved zone list with the current one to find added or removed zones. Sections are child nodes
 * under the zone's "Sections" node, which CreateNewAlarmZone creates before AddAlarmSection or
 * Sections are used.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json;
using System.IO;
using System.ComponentModel;

namespace HouseBaseData.Controls.AlarmZones
{
    /// <summary>
    /// Erzeugt einen Abbild eines Alarmzonen-Knotens
    /// </summary>
    public class HBAlarmZone : HBNode
    {
        /// <summary>
        /// Computed once from HouseBaseRoot when the class is first used; the parameterless
        /// constructor always points here.
        /// </summary>
        public static string AlarmPath = Path.Combine(HBNode.HouseBaseRoot, "Controls", "AlarmZones");

        #region Ctor
        public HBAlarmZone(string houseBasePath) : base(houseBasePath) { }
        /// <summary>
        /// The parameterless form wraps the zones root folder, not a single zone; FindAll and
        /// CreateNewAlarmZone use it only to list or create child zone nodes.
        /// </summary>
        public HBAlarmZone() : base(AlarmPath){ }
        public HBAlarmZone(HBNode node) : base(node){ }
        #endregion
        /// <summary>
        /// Gibt alle Bereiche dieser Zone zurück.
        /// </summary>
        public List<HBSection> Sections
        {
            get
            {
                List<HBSection> result = new List<HBSection>();
                // A new HBSection is built for each call, so each read lists the folder again.
                foreach (HBNode node in GetSubNode("Sections").SubNodes)
                {
                    result.Add(new HBSection(node));
                }
                return result;
            }
        }

        /// <summary>
        /// CurrentStatus maps stored numbers by position, so "0" is Off, "1" is Armed and "4" is
        /// Alarm. Because PreAlarm and Prealarm differ only in case and the parse is
        /// case-sensitive, each of the two names maps to its own value.
        /// </summary>
        public enum AlarmStatus
        {
            Off,
            Armed,
            ArmedP,
            AlarmPre,
            Alarm,
            AlarmLong,
            Unknown,
            Disarmed,
            ArmingImmediate,
            PreAlarm,
            Prealarm,
            PostAlarm,
            Active,
            Confirmed
        }

        /// <summary>
        /// Only builds the path from the zone folder; it does not check that the file exists, and
        /// the AccessKey property below does not use it.
        /// </summary>
        public string AccessKeyPath
        {
            get
            {
                return Path.Combine(HouseBasePath, "AccessKey.txt");
            }
        }
        public string AccessKey
        {
            get
            {
                return ReadText("AccessKey");
            }
            set
            {
                WriteText("AccessKey", value);
            }
        }
        public int AlarmMaxTime
        {
            get
            {
                // Defaults to 90 if no value is stored or the stored text is not a whole number.
                return ReadIntegerText("AlarmMaxTime", 90);
            }
            set
            {
                // The value is stored as decimal text, so 120 is written as "120", which the
                // getter parses back to 120.
                WriteText("AlarmMaxTime", value.ToString());
            }
        }
        public int ArmDelayInSec
        {
            get
            {
                // The default of 10 is the same value that CreateNewAlarmZone writes for a new
                // zone.
                return ReadIntegerText("ArmDelayInSec", 10);
            }
            set
            {
                WriteText("ArmDelayInSec", value.ToString());
            }
        }
        public bool CheckBeforeArm
        {
            get
            {
                return ReadBooleanText("CheckBeforeArm");
            }
            set
            {
                // Booleans are stored through ToString, so true is written as "True" and false as
                // "False".
                WriteText("CheckBeforeArm", value.ToString());
            }
        }
        public string Command
        {
            get
            {
                return ReadText("Command");
            }
            set
            {
                WriteText("Command", value);
            }
        }
        public string Description
        {
            get
            {
                return ReadText("Description");
            }
            set
            {
                WriteText("Description", value);
            }
        }
        public bool Disabled
        {
            get
            {
                return ReadBooleanText("Disabled");
            }
            set
            {
                WriteText("Disabled", value.ToString());
            }
        }
        public string BuildingSection 
        {
            get
            {
                // The value is stored under the key "PosP", not under the property name, so code
                // that reads the raw stored values must use that key.
                return this.ReadText("PosP");
            }
            set
            {
                this.WriteText("PosP",value);
            }
        }
        public string EventLog
        {
            get
            {
                return ReadText("EventLog");
            }
            set
            {
                WriteText("EventLog", value);
            }
        }
        public string PreAlarmTime
        {
            get
            {
                // Stored as text with "30" as the default, unlike the integer timings above.
                return ReadText("PreAlarmTime", "30");
            }
            set
            {
                WriteText("PreAlarmTime", value);
            }
        }
        public string Prg_Activate
        {
            get
            {
                // The Prg_ values are free text; CreateNewAlarmZone starts each of them as an
                // empty string.
                return ReadText("Prg_Activate");
            }
            set
            {
                WriteText("Prg_Activate", value);
            }
        }
        public string Prg_Alarm
        {
            get
            {
                return ReadText("Prg_Alarm");
            }
            set
            {
                WriteText("Prg_Alarm", value);
            }
        }
        public string Prg_Deactivate
        {
            get
            {
                return ReadText("Prg_Deactivate");
            }
            set
            {
                WriteText("Prg_Deactivate", value);
            }
        }
        public string Prg_NotArmed
        {
            get
            {
                return ReadText("Prg_NotArmed");
            }
            set
            {
                WriteText("Prg_NotArmed", value);
            }
        }
        public string Prg_Off
        {
            get
            {
                return ReadText("Prg_Off");
            }
            set
            {
                WriteText("Prg_Off", value);
            }
        }
        public string Prg_PreAlarm
        {
            get
            {
                return ReadText("Prg_PreAlarm");
            }
            set
            {
                WriteText("Prg_PreAlarm", value);
            }
        }
        public string Prg_Reset
        {
            get
            {
                return ReadText("Prg_Reset");
            }
            set
            {
                WriteText("Prg_Reset", value);
            }
        }
        public string Prg_TechAlarm
        {
            get
            {
                return ReadText("Prg_TechAlarm");
            }
            set
            {
                WriteText("Prg_TechAlarm", value);
            }
        }
        public string ZoneStatus
        {
            get
            {
                // Defaults to "0", which CurrentStatus parses as the first enum value, Off.
                return ReadText("ZoneStatus", "0");
            }
            set
            {
                WriteText("ZoneStatus", value);
            }
        }
        /// <summary>
        /// Enum.TryParse accepts the name or the number: "2" and "ArmedP" both give ArmedP. Text it
        /// cannot parse leaves default(AlarmStatus), which is Off, not Unknown.
        /// </summary>
        public AlarmStatus CurrentStatus
        {
            get
            {
                AlarmStatus currentStatus = AlarmStatus.Unknown;
                // The parse is case-sensitive, so "armed" does not give Armed. A number with no
                // matching name, such as "99", still parses and returns an AlarmStatus value that
                // has no name.
                if (System.Enum.TryParse(ZoneStatus, out currentStatus)) { }
                return currentStatus;
            }
        }
        public string ZoneStatusCol
        {
            get
            {
                return ReadText("ZoneStatusCol");
            }
            set
            {
                WriteText("ZoneStatusCol", value);
            }
        }
        public string ZoneStatusTxt
        {
            get
            {
                return ReadText("ZoneStatusTxt");
            }
            set
            {
                WriteText("ZoneStatusTxt", value);
            }
        }
        public bool ZoneTechAlarm
        {
            get
            {
                return ReadBooleanText("ZoneTechAlarm");
            }
            set
            {
                WriteText("ZoneTechAlarm", value.ToString());
            }
        }
        /// <summary>
        /// Hilfswert zur Erkennung neuer Alarmzonen
        /// </summary>
        public bool IsNew
        {
            get
            {
                return ReadBooleanText("IsNew", false);
            }
            set
            {
                WriteText("IsNew", value.ToString());
            }
        }
        #region STATIC METHODEN
        /// <summary>
        /// The default leaves out disabled zones, so a list used for comparison with
        /// FindAddedAlarmZones or FindRemovedAlarmZones should come from FindAll(true), like the
        /// lists those methods build.
        /// </summary>
        static public List<HBAlarmZone> FindAll(bool ignoreDisableFlag = false)
        {
            List<HBAlarmZone> list = new List<HBAlarmZone>();
            if (!ignoreDisableFlag)
            {
                // Zones without a stored Disabled value count as enabled.
                foreach (HBNode node in new HBAlarmZone().SubNodes.Where(zone => !zone.ReadBooleanText("Disabled", false)))
                {
                    list.Add(new HBAlarmZone(node));
                }
            }
            else
            {
                // Every child node of the zones root becomes a zone here, whatever its Disabled
                // value.
                list.AddRange(new HBAlarmZone().SubNodes.Select(alarmZoneNode => new HBAlarmZone(alarmZoneNode)));
            }
            return list;
        }

        static public HBAlarmZone CreateNewAlarmZone(string name, string des = "")
        {
            HBAlarmZone result;
            // Returns null if a zone with this name already exists, so nothing is overwritten.
            if (new HBAlarmZone().GetSubNode(name).Exists()) return null;
            // The zone node is created first, and each setter in the initializer then writes its
            // own value in the order listed. AlarmMaxTime 90 and ArmDelayInSec 10 match the getter
            // defaults, and ZoneStatus "0" makes CurrentStatus read as Off.
            result = new HBAlarmZone(new HBAlarmZone().CreateSubNode(name, true)) 
            { 
                Description = des,
                AccessKey = "0000",
                AlarmMaxTime = 90,
                ArmDelayInSec = 10,
                CheckBeforeArm = false,
                Command = string.Empty,
                Disabled = false,
                Prg_PreAlarm = string.Empty,
                Prg_Alarm = string.Empty,
                Prg_Activate = string.Empty,
                Prg_Deactivate = string.Empty,
                Prg_Off = string.Empty,
                Prg_NotArmed = string.Empty,
                Prg_Reset = string.Empty,
                Prg_TechAlarm = string.Empty,
                ZoneStatus = "0",
                ZoneStatusCol = "0",
                ZoneStatusTxt = "Aus",
                ZoneTechAlarm = false
            };
            // The empty Sections folder is created so Sections and AddAlarmSection find it on a
            // new zone.
            result.CreateSubNode("Sections", true);
            return result;
        }

        public bool DeleteAlarmZone()
        {
            Delete();
            // Returns true only if the node is gone after the delete.
            return !Exists();
        }

        public HBSection AddAlarmSection(string sectionName)
        {
            // Returns null if the section exists already; the section's description starts as its
            // name.
            if (GetSubNode("Sections").GetSubNode(sectionName).Exists())
            {
                return null;
            }
            // The new node is then reopened through GetSubNode, so the returned HBSection wraps
            // the section path rather than the object that CreateSubNode returned.
            GetSubNode("Sections").CreateSubNode(sectionName, false);
            HBSection section = new HBSection(GetSubNode("Sections").GetSubNode(sectionName));
            section.Description = sectionName;
            return section;
        }

        public static List<HBAlarmZone> FindAddedAlarmZones(List<HBAlarmZone> oldList)
        {
            // The current list includes disabled zones. If oldList came from FindAll() without the
            // flag, a disabled zone missing from oldList shows up here as added.
            List<HBAlarmZone> currentList = FindAll(true);
            // Contains uses the Equals of these node objects, so the result depends on how that
            // compares two instances for the same zone.
            return currentList.Where(hbAlarmZ => !oldList.Contains(hbAlarmZ)).ToList();
        }

        public static List<HBAlarmZone> FindRemovedAlarmZones(List<HBAlarmZone> oldList)
        {
            // Disabled zones are still counted as present, so disabling a zone does not make it
            // appear in the removed list; only zones whose nodes are gone appear there.
            List<HBAlarmZone> allAlarmZones = FindAll(true);
            return oldList.Where(hbAlarmZ => !allAlarmZones.Contains(hbAlarmZ)).ToList();
        }
        public List<HBSection> FindAddedAlarmSections(List<HBSection> oldList)
        {
            // Sections is read once here. Example: if oldList holds A and B and the folder now
            // holds A, B and C, the result is C, provided the sections compare equal as described
            // for the zone lists.
            return this.Sections.Where(section => !oldList.Contains(section)).ToList();
        }
        public List<HBSection> FindRemovedAlarmSections(List<HBSection> oldList)
        {
            // Sections is read again from disk for every entry in oldList.
            return oldList.Where(section => !this.Sections.Contains(section)).ToList();
        }
        #endregion
    }
}
