/*
 * Wraps one calendar node's stored entries as properties and adds static helpers over the
 * Controls/Calendars container under a house base root. Each calendar is a sub-node of that
 * container: CreateNewCalendar adds one, ExistsCalendar matches one by name, and FindAll wraps
 * every sub-node. The static helpers fall back to GlobalParameters.HouseBaseRoot when given an
 * empty or whitespace root.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls
{
    public class HBCalendar : HBNode
    {
        /// <summary>
        /// The root-based constructors point at the container itself rather than at a single
        /// calendar, which is reached through the path or node constructors.
        /// </summary>
        public HBCalendar() : this(new HBRoot(HouseBaseRoot)) { }
        public HBCalendar(HBRoot hbRoot) : this(Path.Combine(hbRoot.HouseBasePath, "Controls", "Calendars")) { }
        public HBCalendar(string houseBasePath) : base(houseBasePath) { }
        public HBCalendar(HBNode node) : base(node) { }
        public string Description
        {
            get { return ReadText("Description", "", false); }
            set { WriteText("Description", value, false); }
        }

        public string CalendarData
        {
            get { return ReadText("CalendarData", "", false); }
            set { WriteText("CalendarData", value, false); }
        }

        public DateTime LastCalendarImport
        {
            // With nothing stored, the fallback is one hour before now, so a read at 14:30 yields
            // 13:30 of the same day.
            get { return ReadDateTimeText("LastCalendarImport", DateTime.Now.Subtract(new TimeSpan(1,0,0)), "dd.MM.yyyy HH:mm:ss"); }
            set { WriteDateTimeText("LastCalendarImport", value, false); }
        }

        public int ImportIntervalInMin
        {
            // Falls back to 360 minutes, which is six hours.
            get { return ReadIntegerText("ImportIntervalInMin", 360); }
            set { WriteText("ImportIntervalInMin", value.ToString(), false); }
        }

        public string CalendarImportType
        {
            get { return ReadText("ImportType", "", false); }
            set { WriteText("ImportType", value, false); }
        }

        public string ImportPath
        {
            get { return ReadText("ImportPath", "", false); }
            set { WriteText("ImportPath", value, false); }
        }

        public static HBCalendar CreateNewCalendar(string name, string rootPath = "")
        {
            if (string.IsNullOrWhiteSpace(rootPath)) rootPath = GlobalParameters.HouseBaseRoot;
            var path = Path.Combine(rootPath, "Controls", "Calendars");
            // The container node creates the named sub-node and the result is wrapped as a
            // calendar, and MakePath then runs on it before it is returned.
            HBCalendar retVal = new HBCalendar(new HBCalendar(path).CreateSubNode(name, false));
            retVal.MakePath();
            return retVal;
        }

        public static bool ExistsCalendar(string name, string rootPath = "")
        {
            if (string.IsNullOrWhiteSpace(rootPath)) rootPath = GlobalParameters.HouseBaseRoot;
            var path = Path.Combine(rootPath, "Controls", "Calendars");
            var allCalendars = new HBCalendar(path);
            // Matching is case-insensitive under the current culture, so "home" finds an entry
            // named "Home".
            return allCalendars.SubNodes.Any(c => c.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase));
        }

        public static List<HBCalendar> FindAll(HBRoot root)
        {
            return FindAll(root.HouseBasePath);
        }

        public static List<HBCalendar> FindAll(string rootHouseBasePath = "")
        {
            if (string.IsNullOrWhiteSpace(rootHouseBasePath)) rootHouseBasePath = GlobalParameters.HouseBaseRoot;
            // An empty container gives an empty list, and each calendar is rebuilt from its
            // sub-node's HouseBasePath.
            return
                new HBCalendar(Path.Combine(rootHouseBasePath, "Controls", "Calendars")).SubNodes.Select(
                    subNode => new HBCalendar(subNode.HouseBasePath)).ToList();
        }
    }
}
