/*
 * Exposes the settings of the attendance simulation node at Controls/AttendSim, under a root's
 * house base path, as typed properties. Each property passes a fixed entry name and a fallback to
 * the inherited HBNode read and write helpers, while MapDayToDefaultDaysMapped computes its result
 * without touching stored state.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls
{
    public class HBAttendSim : HBNode
    {
        public const string HOME = "RECORD";
        public const string HOMEALT = "REC";
        public const string HOMEALT2 = "R";
        public const string AWAY = "PLAY";
        public const string AWAYALT = "P";
        public const string OFF = "off";
        public HBAttendSim() : this(new HBRoot(HouseBaseRoot)) { }

        public HBAttendSim(HBRoot rootNode) : base(Path.Combine(rootNode.HouseBasePath, "Controls", "AttendSim")) { }

        public string Status
        {
            get { return ReadText("Status", "", false); }
            set { WriteText("Status", value, false); }
        }

        public int ActiveDays
        {
            get { return ReadIntegerText("ActiveDays", 0); }
            set { WriteText("ActiveDays", value.ToString(), false); }
        }

        /// <summary>
        /// True only when the Memory sub-node has at least one child of its own, so a Memory node
        /// that exists but is empty yields false.
        /// </summary>
        public bool HasMemory => GetSubNode("Memory").SubNodes.Any();


        public DateTime LastCleanDateTime
        {
            // The format holds only day, month and year, so no time of day is kept, and
            // DateTime.Now is the fallback.
            get { return ReadDateTimeText("LastClean", DateTime.Now, "dd.MM.yyyy"); }
            set { WriteDateTimeText("LastClean", value, "dd.MM.yyyy"); }
        }
        /// <summary>
        /// Since the grouping logic done in Configuration to combine multiple days into one for a single playback, it's easier to cache their mapping in the backend
        /// </summary>
        public List<int> MapDayToDefaultDaysMapped(int day)
        {
            var retVal = new List<int>();
            // Days 1 and 7 map to [1,7], and days 2 to 6 map to [2,3,4,5,6], so day 4 gives
            // [2,3,4,5,6]; any other number, such as 0 or 8, returns an empty list.
            switch (day)
            {
                case 1:
                case 7:
                    retVal.Add(1);
                    retVal.Add(7);
                    break;
                case 2:
                case 3:
                case 4:
                case 5:
                case 6:
                    retVal.Add(2);
                    retVal.Add(3);
                    retVal.Add(4);
                    retVal.Add(5);
                    retVal.Add(6);
                    break;
            }
            return retVal;
        }
        public bool ShutterSimWithLamPos
        {
            get { return ReadBooleanText("ShutterSimWithLamPos", false); }
            set { WriteBooleanText("ShutterSimWithLamPos", value); }
        }
    }
}
