/*
 * Keeps time-switch entries as subdirectories of Controls/TimeSwitch under a house base root, and
 * reads and writes each setting through the text helpers of the HBNode base. The typed properties
 * convert the stored text: a day-of-year range, weekday numbers with 1=Sunday to 7=Saturday, and a
 * Times list with one "on;off" pair per line. The scheduling methods build on these. IsDateActive
 * checks the weekday and the range, and a range wraps past year end when To is below From.
 * GetNexTime picks the next switching time, and GetNextActiveDay and GetNextActiveTodayAfterToday
 * search forward for a usable date. Building an entry from its path runs MigrateToNewerVersion,
 * and HbTimeSwitchMemory caches the range, days and times of an entry until its backing files
 * change.
 */
using System.Collections.Generic;
using System.Linq;
using System;
using System.Globalization;

namespace HouseBaseData.Controls
{
    using System.IO;

    /// <summary>
    /// An instance is bound to one directory path; the two root-based constructors point at the
    /// TimeSwitch container folder itself, while entry instances point at one of its
    /// subdirectories.
    /// </summary>
    public class HBTimeSwitch : HBNode
    {
        /// <summary>
        /// Chains through the HBRoot constructor, so this constructor and that one do not run
        /// MigrateToNewerVersion; only the string constructor does.
        /// </summary>
        public HBTimeSwitch()
            : this(new HBRoot(HouseBaseRoot))
        {
        }

        /// <summary>
        /// The resulting path is the container of all entries, which is why static helpers such as
        /// GetAllEntries and FindByEntryName append entry names to the same folder pair.
        /// </summary>
        public HBTimeSwitch(HBRoot hbRoot)
            : base(Path.Combine(hbRoot.HouseBasePath, "Controls", "TimeSwitch"))
        {
        }

        public HBTimeSwitch(string houseBasePath) : base(houseBasePath)
        {
            // Runs on every construction from a path, so each entry returned by GetAllEntries,
            // FindByEntryName or CreateNewTimeSwitch has been brought to the current stored layout
            // before any property is read.
            this.MigrateToNewerVersion();
        }

        /// <summary>
        /// Merges the caller's cached memories with the entries on disk: entries with no memory of
        /// the same EntryName get a new one, and memories whose entry directory no longer Exists
        /// are dropped from the returned list. Existing memory objects are kept, cached data
        /// included, so repeated calls with the previous result are cheap. New memories have null
        /// ActiveDays and Times until UpdateMemory is called on them.
        /// </summary>
        public List<HbTimeSwitchMemory> UpdateTimeswitchMemories(HBRoot hbRoot, List<HbTimeSwitchMemory> memoryTimeswitches = null)
        {
            // A null argument starts from an empty list, so the first call yields one memory per
            // entry directory.
            if (memoryTimeswitches == null)
                memoryTimeswitches = new List<HbTimeSwitchMemory>();
            List<HBTimeSwitch> allTimeSwitches = GetAllEntries(hbRoot.HouseBasePath);
            // make memory timeswitches if we should add a new entry
            foreach (HBTimeSwitch e in allTimeSwitches)
            {
                string entryName = e.EntryName;
                // Matching uses string.Equals, so names are compared case-sensitively; a memory
                // whose name differs only in case would not stop a second memory from being added.
                if (!memoryTimeswitches.Any(o => o.EntryName.Equals(entryName)))
                {
                    HbTimeSwitchMemory timeSwitchMemory = new HbTimeSwitchMemory()
                    {
                        EntryName = entryName,
                        TimeswitchReference = e
                    };
                    memoryTimeswitches.Add(timeSwitchMemory);
                }
            }

            // leave out deleted files
            var existingTimeSwitchMemories = (memoryTimeswitches.Where(timeSwitchMemory => timeSwitchMemory.TimeswitchReference.Exists()).ToList());
            // The filtered list is a new list; memories of deleted entries remain in the list the
            // caller passed in.
            return existingTimeSwitchMemories;
        }

        /// <summary>
        /// Reports the write time of the entry directory; a missing directory gives
        /// DateTime.MaxValue.
        /// </summary>
        public DateTime LastChangeDateTime
        {
            get
            {
                DirectoryInfo dirInfo = new DirectoryInfo(HouseBasePath);
                if (!dirInfo.Exists) return DateTime.MaxValue; //There is no timeswitch - it will never happen
                // Refresh makes the DirectoryInfo re-read the file system so LastWriteTime
                // reflects the current state rather than what was cached when Exists was
                // evaluated.
                dirInfo.Refresh();
                return dirInfo.LastWriteTime;
            }
        }

        /// <summary>
        /// The new directory name is "New" followed by the local time to milliseconds as 17 digits,
        /// so two calls in the same millisecond produce the same path.
        /// </summary>
        public static HBTimeSwitch CreateNewTimeSwitch(string houseBaseRoot = null)
        {
            if (houseBaseRoot == null)
                houseBaseRoot = HouseBaseRoot;
            HBTimeSwitch ht = new HBTimeSwitch(Path.Combine(houseBaseRoot, "Controls", "TimeSwitch", "New" + DateTime.Now.ToString("yyyyMMddHHmmssfff")));
            ht.MakePath();
            return ht;
        }

        /// <summary>
        /// Builds the entry object without checking that the directory exists;
        /// CreateTimeOfDayEntries relies on this to obtain entries that do not exist yet and fill
        /// them by writing.
        /// </summary>
        public static HBTimeSwitch FindByEntryName(string entryname, string houseBaseRoot = null)
        {
            if (houseBaseRoot == null)
                houseBaseRoot = HouseBaseRoot;
            HBTimeSwitch ht = new HBTimeSwitch(Path.Combine(houseBaseRoot, "Controls", "TimeSwitch", entryname));
            return ht;
        }

        /// <summary>
        /// Creating the container when missing means the first call on a fresh root returns an
        /// empty list instead of failing in Directory.GetDirectories.
        /// </summary>
        public static List<HBTimeSwitch> GetAllEntries(string houseBaseRoot = null)
        {
            if (houseBaseRoot == null)
                houseBaseRoot = HouseBaseRoot;
            string path = Path.Combine(houseBaseRoot, "Controls", "TimeSwitch");
            if (!Directory.Exists(path)) 
                IOAccess.DirectoryCreate(path);
            List<HBTimeSwitch> timesSwitches = new List<HBTimeSwitch>();
            foreach (string s in Directory.GetDirectories(path))
            {
                // Each subdirectory becomes an entry through the string constructor, so listing
                // all entries also migrates each of them.
                timesSwitches.Add(new HBTimeSwitch(s));
            }
            return timesSwitches;
        }

        /// <summary>
        /// Like the other compare-before-write properties, the setter reads the stored text first
        /// and writes only when the new value differs, leaving unchanged values untouched in
        /// storage.
        /// </summary>
        public string Description
        {
            get
            {
                return this.ReadText("Description", string.Empty, false);
            }

            set
            {
                if (this.ReadText("Description", string.Empty, false) != value)
                    this.WriteText("Description", value, false);
            }
        }

        /// <summary>
        /// Holds command text for the switch; CreateTimeOfDayEntries stores SetStatus commands
        /// here.
        /// </summary>
        public string PrgOn
        {
            get
            {
                return this.ReadText("PrgOn", string.Empty, false);
            }

            set
            {
                if (this.ReadText("PrgOn", string.Empty, false) != value)
                    this.WriteText("PrgOn", value, false);
            }
        }

        public string PrgOff
        {
            get
            {
                return this.ReadText("PrgOff", string.Empty, false);
            }

            set
            {
                if (this.ReadText("PrgOff", string.Empty, false) != value)
                    this.WriteText("PrgOff", value, false);
            }
        }

        /// <summary>
        /// The stored number is a day of a non-leap year; in a leap year the getter shifts days
        /// after 59 by one so they keep the same calendar date. Example: stored 60 is 1 March; in a
        /// leap year it reads as 61, which is 1 March there. Stored 59 becomes 60 (29 February)
        /// only while today is day 60.
        /// </summary>
        public int FromDayOfYear
        {
            get
            {
                DateTime now = DateTime.Now;
                // Defaults to 1, the first day of the year, when nothing is stored.
                int day = this.ReadIntegerText("FromDayOfYear", 1);
                if (day < 59)
                    return day;

                if (DateTime.IsLeapYear(now.Year))
                {
                    if (day > 59)
                        day++;
                    else if (day == 59 && now.DayOfYear == 60)
                        day++;
                }

                return day;
            }

            set
            {
                // The comparison and the write use the unshifted stored number, so the value given
                // here is written as is without the leap-year shift the getter applies.
                if (this.ReadIntegerText("FromDayOfYear", 1) != value)
                    this.WriteText("FromDayOfYear", value + string.Empty, false);
            }
        }

        /// <summary>
        /// Defaults to 0 and uses the same compare-before-write setter.
        /// </summary>
        public int Index
        {
            get
            {
                return this.ReadIntegerText("Index", 0);
            }

            set
            {
                if (this.ReadIntegerText("Index", 0) != value)
                    this.WriteText("Index", value + string.Empty, false);
            }
        }

        public int ToDayOfYear
        {
            get
            {
                DateTime now = DateTime.Now;
                // 999 is the default when nothing is stored and is returned unshifted; because it
                // exceeds every DayOfYear, the range checks treat it as reaching the end of any
                // year.
                int number = this.ReadIntegerText("ToDayOfYear", 999);
                if (number == 999)
                    return number;

                if (DateTime.IsLeapYear(now.Year))
                {
                    if (number > 59)
                        number++;
                    else if (number == 59 && now.DayOfYear == 60)
                        number++;
                }

                return number;
            }

            set
            {
                if (this.ReadIntegerText("ToDayOfYear", 999) != value)
                    this.WriteText("ToDayOfYear", value + string.Empty, false);
            }
        }

        /// <summary>
        /// Gets or sets the days. 1=Sunday 7=Saturday
        /// </summary>
        /// <value>The days.</value>
        public string Days
        {
            get
            {
                // A missing setting reads as all seven days, while a stored empty string reads as
                // empty and GetActiveDays then returns no days.
                return this.ReadText("Days", "1,2,3,4,5,6,7", false);
            }

            set
            {
                // The stored value is normalised by SortDays, so "7,1,3" is written as "1,3,7".
                if (this.ReadText("Days", string.Empty, false) != value)
                {
                    this.WriteText("Days", SortDays(value), false);
                }
            }
        }

        public bool IsLocked
        {
            get
            {
                return this.ReadBooleanText("isLocked", false);
            }

            set
            {
                // Unlike the text properties, this setter writes on every call, even when the
                // value is unchanged.
                this.WriteBooleanText("isLocked", value);
            }
        }

        /// <summary>
        /// Gets or sets the last executed.
        /// </summary>
        public DateTime LastExecuted
        {
            get
            {
                // When no value is stored, the result is three minutes before the current time;
                // stored values are read with the pattern dd.MM.yyyy HH:mm:ss.
                return this.ReadDateTimeText("LastExecuted", DateTime.Now.AddMinutes(-3), "dd.MM.yyyy HH:mm:ss");
            }

            set
            {
                this.WriteDateTimeText("LastExecuted", value, false);
            }
        }

        public bool IsTimeSwitchOnOff
        {
            get
            {
                // True only when today is active by range and weekday and the last executed
                // program was the on program.
                return this.IsActive(DateTime.Now) && IsPrgOnLastExecuted;
            }
        }

        /// <summary>
        /// Returns the next switching time as a pair of (is on-time, "HH:mm" text). With no times
        /// the default pair (false, null) comes back. On a day that is not active, the first entry
        /// is used. Otherwise the entries are walked in stored order and the first on-time or
        /// off-time later than prevTime wins. Example: times 08:00;12:00 and 18:00 with prevTime
        /// 10:30 give num 630; 480 is not later, 720 is, so the result is (false, "12:00").
        /// </summary>
        public KeyValuePair<bool, string> GetNexTime(DateTime prevTime)
        {
            List<Time> times = this.Times;
            if (!times.Any<Time>())
            {
                return default(KeyValuePair<bool, string>);
            }
            // Activity is tested for the current date, not for prevTime, so the result depends on
            // today even when prevTime is another day.
            if (!this.IsDateActive(DateTime.Now, null))
            {
                Time time1 = times.First<Time>();
                if (!string.IsNullOrWhiteSpace(time1.TimeOn))
                {
                    return new KeyValuePair<bool, string>(true, time1.TimeOn);
                }
                return new KeyValuePair<bool, string>(false, time1.TimeOff);
            }
            bool flag = false;
            // Hour and minute are joined without padding, e.g. 9:05 becomes "9:5";
            // ConvertToMinutes still reads this as 545.
            int num = Time.ConvertToMinutes(prevTime.Hour.ToString() + ":" + prevTime.Minute.ToString());
            foreach (Time time2 in times)
            {
                // An entry without an on-time has TimeOnInMinutes of -1, which is never later than
                // num, so such entries fall through to the off-time checks.
                if (time2.TimeOnInMinutes > num)
                {
                    return new KeyValuePair<bool, string>(true, time2.TimeOn);
                }
                // 0x59f is 1439, the value TimeOffInMinutes returns for an entry whose on and off
                // are both "00:00"; such an end-of-day off is excluded here and handled through
                // the flag instead.
                if (time2.TimeOffInMinutes < 0x59f && time2.TimeOffInMinutes > num)
                {
                    return new KeyValuePair<bool, string>(false, time2.TimeOff);
                }
                if (time2.TimeOffInMinutes == 0x59f)
                {
                    flag = true;
                }
            }
            if (flag)
            {
                // When no later time exists but an entry runs to end of day, the next switch is
                // reported as off at midnight.
                return new KeyValuePair<bool, string>(false, "00:00");
            }

            // No later time today, so the search wraps to the first entry as the next switching
            // time.
            Time time3 = times.First<Time>();
            if (!string.IsNullOrWhiteSpace(time3.TimeOn))
            {
                return new KeyValuePair<bool, string>(true, time3.TimeOn);
            }
            return new KeyValuePair<bool, string>(false, time3.TimeOff);
        }



        /// <summary>
        /// Returns dateTime itself when it is an active date and a switching time later than the
        /// current clock time remains; otherwise it searches from the following day. No active
        /// weekdays, a failed search or any exception give DateTime.MinValue.
        /// </summary>
        public DateTime GetNextActiveDay(DateTime dateTime)
        {
            try
            {
                List<DayOfWeek> activeDays = this.GetActiveDays();
                if (!activeDays.Any())
                {
                    return DateTime.MinValue;
                }

                if (this.IsDateActive(dateTime, activeDays))
                {
                    // The next time is computed from the current time, so the same-day decision
                    // compares against the clock now rather than against the time part of
                    // dateTime.
                    string toDay = this.GetNexTime(DateTime.Now).Value;
                    DateTime result;
                    // Requires the next time to be strictly later than now by hour and minute.
                    // Example: at 09:15, "09:30" passes through 15 < 30 and "09:10" fails; a
                    // default pair has a null time, TryParseExact fails and the search moves to
                    // later days.
                    if (DateTime.TryParseExact(toDay, "HH:mm", CultureInfo.CurrentCulture, DateTimeStyles.None, out result)
                        && result != DateTime.MinValue && DateTime.Now.Hour <= result.Hour && (DateTime.Now.Hour < result.Hour || DateTime.Now.Minute < result.Minute))
                    {
                        return dateTime;
                    }
                }

                return this.GetNextActiveTodayAfterToday(dateTime);
            }
            catch (Exception)
            {
            }

            return DateTime.MinValue;
        }

        /// <summary>
        /// Steps forward one day at a time for at most 364 days and returns the first date passing
        /// IsDateActive with the working range. When a non-wrapping range (to &gt;= from) has been
        /// passed, it jumps to 1 January of the next year and, unless from is 1, on to day from of
        /// that year. Example: from 100, to 200 and a start on day 200 give day 201 &gt; 200, so
        /// the next date tried is day 100 of the next year.
        /// </summary>
        public DateTime GetNextActiveTodayAfterToday(DateTime dateTime)
        {
            try
            {
                // Both bounds already carry the leap-year shift for the current year, and they are
                // adjusted again here only when a jump crosses between a leap and a non-leap year.
                int to = this.ToDayOfYear;
                int from = this.FromDayOfYear;
                // The weekdays are read once and passed as the cached list so each iteration
                // avoids rereading Days.
                List<DayOfWeek> daysActive = this.GetActiveDays();
                // Tracks the year the range bounds currently refer to, so the leap-year comparison
                // is between that year and the one being jumped into.
                int year = dateTime.Year;

                for (int i = 1; i < 365; i++)
                {
                    dateTime = dateTime.AddDays(1);
                    if (to < dateTime.DayOfYear && to >= from)
                    {
                        dateTime = new DateTime(dateTime.Year + 1, 1, 1);
                        if (from != 1)
                        {
                            // Leaving a leap year for a common year moves bounds after day 59 back
                            // by one, since they lose 29 February; the next block does the
                            // reverse.
                            if (DateTime.IsLeapYear(year) && !DateTime.IsLeapYear(year + 1))
                            {
                                if (from > 59)
                                    from--;
                                if (to > 59)
                                    to--;
                            }

                            if (!DateTime.IsLeapYear(year) && DateTime.IsLeapYear(year + 1))
                            {
                                if (from > 59)
                                    from++;
                                if (to > 59)
                                    to++;
                            }

                            dateTime = dateTime.AddDays(from - 1);
                            year = dateTime.Year;
                        }
                    }

                    if (this.IsDateActive(dateTime, from, to, daysActive))
                    {
                        return dateTime;
                    }
                }
            }
            catch (Exception)
            {
            }

            return DateTime.MinValue;
        }

        /// <summary>
        /// Uses the write time of the file behind IsPrgOnLastExecuted, so the moment of the last
        /// store of that flag serves as the execution time; DateTime.MinValue when the file is
        /// absent.
        /// </summary>
        public DateTime GetLastExecuted()
        {
            if (!File.Exists(this.HouseBasePath + "\\IsPrgOnLastExecuted.txt"))
                return DateTime.MinValue;
            return File.GetLastWriteTime(this.HouseBasePath + "\\IsPrgOnLastExecuted.txt");
        }

        public bool IsPrgOnLastExecuted
        {
            get { return this.ReadBooleanText("IsPrgOnLastExecuted", false); }
            // The setter writes unconditionally, so each assignment reaches storage even when the
            // flag is unchanged.
            set { this.WriteText("IsPrgOnLastExecuted", value.ToString(), true); }
        }

        public bool IsTimeSwitchActiveAllYear
        {
            get
            {
                int tFrom = this.FromDayOfYear;
                int tTo = this.ToDayOfYear;
                // Counts a range as whole-year when it starts on day 0 or 1 and ends on 365 or the
                // 999 default.
                return (tFrom == 0 || tFrom == 1) && (tTo == 999 || tTo == 365);
            }
        }

        /// <summary>
        /// Sets the active days
        /// </summary>
        /// <param name="days"></param>
        public void SetActiveDays(List<DayOfWeek> days)
        {
            // Numbers are appended in Sunday-to-Saturday order, so the result is already
            // ascending; an empty list stores an empty string, meaning no active days.
            string daysString = string.Empty;
            if (days.Contains(DayOfWeek.Sunday))
                daysString += "1,";

            if (days.Contains(DayOfWeek.Monday))
                daysString += "2,";

            if (days.Contains(DayOfWeek.Tuesday))
                daysString += "3,";

            if (days.Contains(DayOfWeek.Wednesday))
                daysString += "4,";

            if (days.Contains(DayOfWeek.Thursday))
                daysString += "5,";

            if (days.Contains(DayOfWeek.Friday))
                daysString += "6,";

            if (days.Contains(DayOfWeek.Saturday))
                daysString += "7,";

            // Goes through the Days setter, so the compare-before-write check and SortDays apply.
            this.Days = daysString.TrimEnd(',');
        }

        /// <summary>
        /// Gets the active days.
        /// </summary>
        /// <returns></returns>
        public List<DayOfWeek> GetActiveDays()
        {
            List<DayOfWeek> days = new List<DayOfWeek>();
            string daysString = this.Days;

            if (string.IsNullOrWhiteSpace(daysString))
                return days;

            if (daysString.Contains("1"))
                days.Add(DayOfWeek.Sunday);

            if (daysString.Contains("2"))
                days.Add(DayOfWeek.Monday);

            if (daysString.Contains("3"))
                days.Add(DayOfWeek.Tuesday);

            if (daysString.Contains("4"))
                days.Add(DayOfWeek.Wednesday);

            if (daysString.Contains("5"))
                days.Add(DayOfWeek.Thursday);

            if (daysString.Contains("6"))
                days.Add(DayOfWeek.Friday);

            if (daysString.Contains("7"))
                days.Add(DayOfWeek.Saturday);

            return days;
        }

        /// <summary>
        /// Adds the active day.
        /// </summary>
        /// <param name="day">The day.</param>
        public void AddActiveDay(DayOfWeek day)
        {
            // A stored empty Days string means no days are active, so the new day becomes the
            // whole value.
            if (string.IsNullOrEmpty(this.Days))
            {
                this.Days = GetNumberFromDay(day.ToString());
            }
            else
            {
                string newVal;
                if (!this.Days.Contains(GetNumberFromDay(day.ToString())))
                {
                    // The new number is put in front and SortDays restores ascending order.
                    // Example: "2,4" plus Sunday gives "1,2,4".
                    string addedDay = GetNumberFromDay(day.ToString()) + "," + this.Days;
                    newVal = SortDays(addedDay);
                }
                else
                    return;
                this.Days = newVal;
            }
        }

        /// <summary>
        /// Parses each comma-separated piece as an integer and joins them in ascending order. If
        /// any piece fails to parse, such as an empty piece, the input is returned unchanged.
        /// </summary>
        private static string SortDays(string unsortedDays)
        {
            try
            {
                string sorted = string.Join(",", unsortedDays.Split(',').Select(x => int.Parse(x)).OrderBy(x => x));
                return sorted;
            }
            catch (Exception)
            {
                return unsortedDays;
            }
        }

        /// <summary>
        /// Removes the active day.
        /// </summary>
        /// <param name="day">The day.</param>
        public void RemoveActiveDay(DayOfWeek day)
        {
            if (string.IsNullOrEmpty(this.Days))
                return;
            string newVal;
            // Replace removes only the digit and leaves its separator. Example: removing Monday
            // from "1,2,4" leaves "1,,4", which SortDays cannot parse and keeps as is;
            // GetActiveDays still reads it correctly. Removing the only day leaves an empty
            // string, so no days are active.
            if (this.Days.Contains(GetNumberFromDay(day.ToString())))
                newVal = SortDays(this.Days.Replace(GetNumberFromDay(day.ToString()), string.Empty));
            else
                return;
            this.Days = newVal;
        }

        /// <summary>
        /// Toogles the day active status.
        /// </summary>
        /// <param name="day">The day.</param>
        public void ToogleDayActiveStatus(DayOfWeek day)
        {
            // An empty value is treated as no active days, so the toggled day becomes the only
            // active one; otherwise the day is added or removed according to its current state.
            if (string.IsNullOrEmpty(this.Days))
            {
                this.Days = GetNumberFromDay(day.ToString());
            }
            else if (!this.IsDayOfWeekActive(day))
                this.AddActiveDay(day);
            else
                this.RemoveActiveDay(day);
        }

        /// <summary>
        /// Gets the day from number.
        /// </summary>
        /// <param name="day">The day.</param>
        /// <returns></returns>
        public static DayOfWeek GetDayFromNumber(string day)
        {
            // Maps the 1=Sunday to 7=Saturday numbering; any other text, including numbers outside
            // 1 to 7, yields Monday.
            if (day.Equals("1"))
                return DayOfWeek.Sunday;

            if (day.Equals("2"))
                return DayOfWeek.Monday;

            if (day.Equals("3"))
                return DayOfWeek.Tuesday;

            if (day.Equals("4"))
                return DayOfWeek.Wednesday;

            if (day.Equals("5"))
                return DayOfWeek.Thursday;

            if (day.Equals("6"))
                return DayOfWeek.Friday;

            if (day.Equals("7"))
                return DayOfWeek.Saturday;

            return DayOfWeek.Monday;
        }

        public static DayOfWeek GetDayFromString(string day)
        {
            // Needs the exact English day name with matching case; any other text yields Monday.
            if (day.Equals("Sunday"))
                return DayOfWeek.Sunday;

            if (day.Equals("Monday"))
                return DayOfWeek.Monday;

            if (day.Equals("Tuesday"))
                return DayOfWeek.Tuesday;

            if (day.Equals("Wednesday"))
                return DayOfWeek.Wednesday;

            if (day.Equals("Thursday"))
                return DayOfWeek.Thursday;

            if (day.Equals("Friday"))
                return DayOfWeek.Friday;

            if (day.Equals("Saturday"))
                return DayOfWeek.Saturday;

            return DayOfWeek.Monday;
        }

        /// <summary>
        /// Gets the number from day.
        /// </summary>
        /// <param name="day">The day.</param>
        /// <returns></returns>
        public static string GetNumberFromDay(string day)
        {
            DayOfWeek newday;
            // Enum.TryParse ignores case and also accepts numeric text as the enum value. Example:
            // "tuesday" and "2" both map to "3". An unknown name or a number outside 0 to 6 yields
            // an empty string.
            if (System.Enum.TryParse(day, true, out newday))
                switch (newday)
                {
                    case DayOfWeek.Sunday:
                        return "1";
                    case DayOfWeek.Monday:
                        return "2";
                    case DayOfWeek.Tuesday:
                        return "3";
                    case DayOfWeek.Wednesday:
                        return "4";
                    case DayOfWeek.Thursday:
                        return "5";
                    case DayOfWeek.Friday:
                        return "6";
                    case DayOfWeek.Saturday:
                        return "7";
                }

            return string.Empty;
        }

        /// <summary>
        /// Determines whether [is day of week active].
        /// </summary>
        /// <param name="date">The date.</param>
        /// <returns>
        ///   <c>true</c> if [is day of week active] [the specified date]; otherwise, <c>false</c>.
        /// </returns>
        public bool IsDayOfWeekActive(DateTime date)
        {
            return this.IsDayOfWeekActive(date.DayOfWeek);
        }

        /// <summary>
        /// Passing the result of one GetActiveDays call as the cached list lets loops test many
        /// dates without rereading Days for each.
        /// </summary>
        public bool IsDayOfWeekActive(DayOfWeek dayOfWeek, List<DayOfWeek> chachedDays = null)
        {
            if (chachedDays != null)
            {
                return chachedDays.Contains(dayOfWeek);
            }
            else
                return this.GetActiveDays().Contains(dayOfWeek);
        }

        /// <summary>
        /// Determines whether [is active] [the specified datetime].
        /// </summary>
        /// <param name="datetime">The datetime.</param>
        /// <returns>
        ///   <c>true</c> if [is active] [the specified datetime]; otherwise, <c>false</c>.
        /// </returns>
        public bool IsActive(DateTime datetime)
        {
            // IsDateActive already tests the weekday, so this combines that test with a second
            // weekday check.
            return this.IsDateActive(datetime) && this.IsDayOfWeekActive(datetime);
        }

        /// <summary>
        /// Counts from 1 January of the current year, so day 60 is 29 February in a leap year and 1
        /// March otherwise; day 32 is always 1 February.
        /// </summary>
        public static DateTime DateFromDayOfYear(int dayOfYear)
        {
            int actYear = DateTime.Now.Year;
            DateTime dt = new DateTime(actYear, 1, 1);
            return dt.AddDays(dayOfYear - 1);
        }

        public string FormatedDateFromDayOfYear()
        {
            return DateFromDayOfYear(this.FromDayOfYear).ToString("dd.MM.yyyy");
        }
        public string FormatedDateToDayOfYear()
        {
            return DateFromDayOfYear(this.ToDayOfYear).ToString("dd.MM.yyyy");
        }

        public bool IsDateActive(DateTime date, List<DayOfWeek> chachedDays = null)
        {
            return this.IsDateActive(date, this.FromDayOfYear, this.ToDayOfYear, chachedDays);
        }

        /// <summary>
        /// First requires an active weekday, then a day inside from..to. When to &lt; from, the
        /// range wraps over year end. Example with from 335 and to 31: day 340 and day 20 are
        /// active, day 100 is not. The defaults of 1 and 999 cover every day of a year.
        /// </summary>
        public bool IsDateActive(DateTime date, int from, int to, List<DayOfWeek> chachedDays)
        {
            if (!this.IsDayOfWeekActive(date.DayOfWeek, chachedDays))
                return false;
            return (date.DayOfYear >= from && date.DayOfYear <= to) || (to < from && ((date.DayOfYear >= from && date.DayOfYear >= to) || (date.DayOfYear <= from && date.DayOfYear <= to)));
        }



        public int DateToDayOfYear(DateTime date)
        {
            return date.DayOfYear;
        }


        /// <summary>
        /// Names of the fixed entries that CreateTimeOfDayEntries fills and DeleteTimeOfDayEntries
        /// removes.
        /// </summary>
        public const string AutomaticDayTimeMorning = "StatusDay1Morning";
        public const string AutomaticDayTimeAfternoon = "StatusDay2Afternoon";
        public const string AutomaticDayTimeEvening = "StatusDay3Evening";
        public const string AutomaticDayTimeNight = "StatusDay4Night";

        /// <summary>
        /// Upgrades the stored layout in steps keyed by the stored HbVersion, which is 0 when
        /// nothing is stored. An entry at version 0 passes both steps in one call, because version
        /// keeps the value read at the start. Being virtual and called from the constructor, an
        /// override runs before any derived constructor body.
        /// </summary>
        protected virtual void MigrateToNewerVersion()
        {
            float version = this.ReadFloatText("HbVersion", 0);

            if (GlobalParameters.CurrentHbVersion >= 7 && version < 7)
            {
                if (this.ExistsText("Prg"))
                {
                    // The single program setting becomes the on-program, and any off-program is
                    // removed.
                    this.PrgOn = this.ReadText("Prg", "", false);
                    this.DeleteText("PrgOff");
                }
                if ((this.ExistsText("TimeHour") || this.ExistsText("TimeMinute")))
                {
                    this.ClearTimes();

                    // The separate hour and minute values become one on-time padded to two digits
                    // each. Example: hour 7 and minute 5 give "07:05".
                    List<Time> newTimes = new List<Time>()
                                              {
                                                  new Time()
                                                      {
                                                          TimeOn =
                                                              string.Format("{0:00}",
                                                                            this.ReadIntegerText("TimeHour", 0)) + ":" +
                                                              string.Format("{0:00}",
                                                                            this.ReadIntegerText("TimeMinute", 0))
                                                      }
                                              };
                    this.Times = newTimes;
                }

                this.WriteText("HbVersion", "7.01", false);
                this.WriteEventLog("Converted from older version to 7.01...");
            }

            if (GlobalParameters.CurrentHbVersion >= 8 && version < 8)
            {
                this.DeleteText("Prg");
                this.DeleteText("TimeHour");
                this.DeleteText("TimeMinute");
                // An entry that has a program set but no helper type is marked as custom.
                if (!ExistsFile("TimeSwitch_Helper_Type", "") && (!string.IsNullOrWhiteSpace(this.PrgOn) || !string.IsNullOrWhiteSpace(this.PrgOff)))
                {
                    this.WriteText("TimeSwitch_Helper_Type", "custom", false);
                }
                this.WriteText("HbVersion", "8.0", false);
                this.WriteEventLog("Migrated to 8.0...");
            }
        }


        /// <summary>
        /// Looks up the four fixed entries by name, locks them and stores their on-commands and
        /// descriptions; the descriptions hold text for each language after a [!xx] marker. Only
        /// the afternoon entry gets a time, 13:00. Calling this again rewrites the same values; the
        /// compare-before-write properties skip unchanged text, while IsLocked and Times write
        /// every time.
        /// </summary>
        public static void CreateTimeOfDayEntries(string houseBaseRoot = null)
        {
            if (houseBaseRoot == null)
                houseBaseRoot = HouseBaseRoot;

            HBTimeSwitch timesMorning = FindByEntryName(AutomaticDayTimeMorning, houseBaseRoot);
            timesMorning.IsLocked = true;
            timesMorning.PrgOn = "SetStatus \"Tagesstatus\",\"Morgen\"";
            timesMorning.Description = "[!DE]Tageszeit nach Sonnenaufgang automatisch auf Morgen setzen[!EN]Set Time of day to Morning after sunrise Automatically[!FR]Jour Matin automatiquement";

            HBTimeSwitch timesAfternoon = FindByEntryName(AutomaticDayTimeAfternoon, houseBaseRoot);
            timesAfternoon.IsLocked = true;
            timesAfternoon.PrgOn = "SetStatus \"Tagesstatus\",\"Nachmittag\"";
            timesAfternoon.Times = new List<Time>() {new Time() {TimeOn = "13:00"}};
            timesAfternoon.Description = "[!DE]Tageszeit automatisch auf Nachmittag setzen[!EN]Set Time of dayTo Afternoon Automatically[!FR]Jour après-midi automatiquement";

            HBTimeSwitch timesEvening = FindByEntryName(AutomaticDayTimeEvening, houseBaseRoot);
            timesEvening.IsLocked = true;
            timesEvening.PrgOn = "SetStatus \"Tagesstatus\",\"Abend\"";
            timesEvening.Description = "[!DE]Tageszeit nach Sonnenuntergang automatisch auf Abend setzen[!EN]Set Time of day to Evening after sunset Automatically[!FR]Jour Soirée automatiquement";

            HBTimeSwitch timesNight = FindByEntryName(AutomaticDayTimeNight, houseBaseRoot);
            timesNight.IsLocked = true;
            timesNight.PrgOn = "SetStatus \"Tagesstatus\",\"Nacht\"";
            timesNight.Description = "[!DE]Tageszeit bei Dunkelheit automatisch auf Nacht setzen[!EN]Set Time of day to Night on darkness Automatically[!FR]Jour Nuit automatiquement";
        }

        /// <summary>
        /// Resolves all four entries before deleting any of them.
        /// </summary>
        public static void DeleteTimeOfDayEntries(string houseBaseRoot = null)
        {
            if (houseBaseRoot == null)
                houseBaseRoot = HouseBaseRoot;

            HBTimeSwitch timesMorning = FindByEntryName(AutomaticDayTimeMorning, houseBaseRoot);
            HBTimeSwitch timesAfternoon = FindByEntryName(AutomaticDayTimeAfternoon, houseBaseRoot);
            HBTimeSwitch timesEvening = FindByEntryName(AutomaticDayTimeEvening, houseBaseRoot);
            HBTimeSwitch timesNight = FindByEntryName(AutomaticDayTimeNight, houseBaseRoot);

            timesMorning.Delete();
            timesAfternoon.Delete();
            timesEvening.Delete();
            timesNight.Delete();
        }

        /// <summary>
        /// Each line of the stored Times text is one entry; empty lines are skipped.
        /// </summary>
        public virtual List<Time> Times
        {
            get
            {
                List<Time> timesList = new List<Time>();
                HBNode node = new HBNode(this.HouseBasePath);

                List<string> times = node.ReadAllLines("Times", "", false,
                                                       StringSplitOptions.RemoveEmptyEntries);
                foreach (string time in times)
                {
                    Time t;
                    // "08:00;12:00" gives on 08:00 and off 12:00; ";18:00" gives an empty on-time
                    // and off 18:00; text after a second semicolon is ignored.
                    if (time.Contains(';'))
                    {
                        string[] tOnOff = time.Split(';');
                        t = new Time() { TimeOn = tOnOff[0], TimeOff = tOnOff[1] };
                    }
                    else
                    {
                        t = new Time() { TimeOn = time };
                    }
                    timesList.Add(t);
                }
                return timesList;
            }

            set
            {
                string path = this.HouseBasePath;
                // Creating the directory first allows times to be written into an entry that does
                // not exist on disk yet, as for the afternoon entry in CreateTimeOfDayEntries.
                if (!Directory.Exists(path))
                    IOAccess.DirectoryCreate(path);

                HBNode node = new HBNode(path);
                string tString = string.Empty;
                // Stored times are always the output of SortTimes, so pairs may be regrouped by
                // time order rather than kept as given.
                foreach (Time time in SortTimes(value))
                {
                    tString +=
                        time.TimeOn +
                        (string.IsNullOrEmpty(time.TimeOff) ? string.Empty : ";" + time.TimeOff) + Environment.NewLine;
                }
                // Cuts the trailing newline so the file does not end in an empty line; the getter
                // would skip one anyway.
                if (tString.Contains(Environment.NewLine))
                    tString = tString.Remove(tString.LastIndexOf(Environment.NewLine, StringComparison.Ordinal));

                node.WriteText("Times", tString);
            }
        }

        /// <summary>
        /// Only builds the Time object; nothing is stored until the caller assigns Times.
        /// </summary>
        public HBTimeSwitch.Time AddNewTime(string timeOn, string timeOff)
        {
            HBTimeSwitch.Time time = new HBTimeSwitch.Time() { TimeOn = timeOn, TimeOff = timeOff };
            return time;
        }

        /// <summary>
        /// Reads, appends and writes back, so the setter re-sorts the new time together with the
        /// existing ones.
        /// </summary>
        public void AddAndSaveNewTime(string timeOn, string timeOff)
        {
            HBTimeSwitch.Time time = new HBTimeSwitch.Time() { TimeOn = timeOn, TimeOff = timeOff };
            List<Time> times = this.Times;
            times.Add(time);
            this.Times = times;
        }

        public void ClearTimes()
        {
            this.DeleteText("Times");
        }


        /// <summary>
        /// Splits every entry into tokens tagged "s" for on and "e" for off, sorts them by the
        /// first two and the fourth and fifth characters (hour and minute of HH:mm), then pairs
        /// each on with the next off. Example: 08:00;12:00 plus 10:00 sort to 08:00s, 10:00s,
        /// 12:00e. 08:00 opens a pair, 10:00 becomes an on-only entry, and 12:00 closes the pair at
        /// its start index, giving 08:00;12:00 then 10:00.
        /// </summary>
        public static List<Time> SortTimes(List<Time> timesToSort)
        {
            List<string> times = new List<string>();
            foreach (Time t in timesToSort)
            {
                if (!string.IsNullOrEmpty(t.TimeOn))
                    times.Add(t.TimeOn + "s");
                if (!string.IsNullOrEmpty(t.TimeOff))
                    times.Add(t.TimeOff + "e");
            }

            // OrderBy and ThenBy keep the input order for equal keys, so at the same minute the
            // token that came first in the input stays first.
            times = times.OrderBy(e => e.Substring(0, 2)).
                ThenBy(e => e.Substring(3, 2)).ToList();

            List<Time> sortedTimes = new List<Time>();
            bool now = false;
            bool isBuilded = true;
            Time currentTime = new Time();
            int lastInserIndex = 0;
            string moveNext = string.Empty;
            foreach (string t in times)
            {
                // moveNext holds the previous token; a token equal to it is skipped, so identical
                // consecutive entries collapse. Example: two copies of 08:00;12:00 yield one pair.
                if (t.Contains("s"))
                {
                    //is next to another. can be skipped.
                    if (now && moveNext != t)
                    {
                        if (currentTime.TimeOn == t)
                            continue;
                        // An on-time that arrives while a pair is still open becomes a separate
                        // on-only entry.
                        sortedTimes.Add(new Time() { TimeOn = t.Remove(t.Length - 1) });
                    }
                    else
                    {
                        if (moveNext != t)
                        {
                            currentTime = new HBTimeSwitch.Time() { TimeOn = t.Remove(t.Length - 1) };
                            // Records where the open pair began, so it is later inserted at that
                            // position and keeps its time order among entries added while it was
                            // open.
                            lastInserIndex = sortedTimes.Count == 0 ? 0 : sortedTimes.Count;
                            isBuilded = false;
                        }
                        else
                            continue;
                    }
                    now = true;
                    moveNext = t;
                }
                else if (t.Contains("e"))
                {
                    if (now && moveNext != t)
                    {
                        // Closes the open pair; it is inserted only when no entry with the same on
                        // and off already exists in the result.
                        currentTime.TimeOff = t.Remove(t.Length - 1);
                        bool isInserted = true;
                        foreach (Time timeCompare in
                            (sortedTimes.Where(
                                timeCompare =>
                                timeCompare.TimeOn == currentTime.TimeOn &&
                                timeCompare.TimeOff == currentTime.TimeOff)))
                            isInserted = false;
                        if (isInserted)
                        {
                            sortedTimes.Insert(lastInserIndex, currentTime);
                            isBuilded = true;
                        }
                    }
                    else if (moveNext != t)
                    {
                        // An off-time with no open pair becomes an off-only entry. Example:
                        // 08:00;09:00 and 08:30;10:00 give the pair 08:00;09:00, the on-only 08:30
                        // and the off-only 10:00.
                        sortedTimes.Add(new Time { TimeOff = t.Remove(t.Length - 1) });
                    }
                    else
                        continue;
                    now = false;
                    moveNext = t;
                }
            }
            // A pair opened but never closed by an off-time is still added, as an on-only entry at
            // its start position.
            if (!isBuilded)
                sortedTimes.Insert(lastInserIndex, currentTime);
            return sortedTimes;
        }

        /// <summary>
        /// Snapshot of one entry's range, weekdays and times, so scheduling checks can avoid
        /// reading storage each time; UpdateMemory must run before IsDateActive, as ActiveDays
        /// starts out null.
        /// </summary>
        public class HbTimeSwitchMemory
        {
            public string EntryName { get; set; }
            public HBTimeSwitch TimeswitchReference { get; set; }
            public int From { get; set; }
            public int To { get; set; }
            public List<DayOfWeek> ActiveDays { get; set; }
            public List<Time> Times { get; set; }

            /// <summary>
            /// Applies the same weekday and wrapping-range rule as HBTimeSwitch.IsDateActive to the
            /// cached values.
            /// </summary>
            public bool IsDateActive(DateTime date)
            {
                var active = ActiveDays.Contains(date.DayOfWeek);
                if (!active)
                    return false;
                return (date.DayOfYear >= From && date.DayOfYear <= To) || (To < From && ((date.DayOfYear >= From && date.DayOfYear >= To) || (date.DayOfYear <= From && date.DayOfYear <= To)));
            }

            /// <summary>
            /// Reloads when any of the four backing files reports a change, and also when nothing
            /// has been cached yet.
            /// </summary>
            public void UpdateMemory()
            {
                if (TimeswitchReference.HasFileChanged("Times", ".txt") || TimeswitchReference.HasFileChanged("Days", ".txt") ||
                    TimeswitchReference.HasFileChanged("ToDayOfYear", ".txt") || TimeswitchReference.HasFileChanged("FromDayOfYear", ".txt"))
                {
                    this.Update();
                }
                if (ActiveDays == null || Times == null)
                {
                    this.Update();
                }
            }

            private void Update()
            {
                // Because the || in UpdateMemory stops at the first changed file, the remaining
                // files may not have been queried; calling HasFileChanged on all four here queries
                // each of them before the values are reloaded.
                TimeswitchReference.HasFileChanged("Times", ".txt");
                TimeswitchReference.HasFileChanged("Days", ".txt");
                TimeswitchReference.HasFileChanged("ToDayOfYear", ".txt");
                TimeswitchReference.HasFileChanged("FromDayOfYear", ".txt");

                ActiveDays = TimeswitchReference.GetActiveDays();
                From = TimeswitchReference.FromDayOfYear;
                To = TimeswitchReference.ToDayOfYear;
                Times = TimeswitchReference.Times;
            }
        }


        /// <summary>
        /// Description for Time.
        /// </summary>
        public class Time
        {
            /// <summary>
            /// Both values are "HH:mm" text; either may be null or empty for an on-only or off-only
            /// entry.
            /// </summary>
            public string TimeOn { get; set; }
            public string TimeOff { get; set; }

            public int TimeOnInMinutes
            {
                get
                {
                    return ConvertToMinutes(this.TimeOn);
                }
            }

            /// <summary>
            /// Returns 1439 (23:59) only when both on and off are "00:00", marking an entry that
            /// stays on to end of day; in every other case it returns the converted off-time, which
            /// is -1 when TimeOff is missing.
            /// </summary>
            public int TimeOffInMinutes
            {
                get
                {
                    return this.TimeOff == null || this.TimeOn == null || this.TimeOn != "00:00" || this.TimeOff != "00:00"
                               ? ConvertToMinutes(this.TimeOff)
                               : 24 * 60 - 1;
                }
            }

            /// <summary>
            /// Expresses the on-time as a share of the day. Example: "12:00" reads as "50", and
            /// setting "25" stores "06:00".
            /// </summary>
            public string TimeOnFromPercentage
            {
                get
                {
                    return ConvertFormattedStringToPercentage(TimeOn);
                }
                set
                {
                    // float.Parse uses the invariant culture, matching the getter's formatting.
                    TimeOn = ConvertPercentageToFormattedTime(float.Parse(value, CultureInfo.InvariantCulture));
                }
            }

            public string TimeOffFromPercentage
            {
                get
                {
                    return ConvertFormattedStringToPercentage(TimeOff);
                }
                set
                {
                    TimeOff = ConvertPercentageToFormattedTime(float.Parse(value, CultureInfo.InvariantCulture));
                }
            }

            /// <summary>
            /// Converts a share of the day to minutes, rounds to two decimals and rounds to the
            /// nearest minute by adding one when the seconds reach 30. Example: 50.05 gives about
            /// 720.72 minutes, which is 12:00:43, and becomes "12:01". Only the hours component is
            /// printed, so 100 wraps to "00:00".
            /// </summary>
            private static string ConvertPercentageToFormattedTime(float percentage)
            {
                float floatInMinutes = (percentage / 100f) * 24f * 60f;
                floatInMinutes = (float)Math.Round(floatInMinutes, 2, MidpointRounding.AwayFromZero);
                TimeSpan t = TimeSpan.FromMinutes(floatInMinutes);
                if (t.Seconds >= 30)
                    t = t.Add(TimeSpan.FromMinutes(1));
                return t.ToString(@"hh\:mm");
            }

            /// <summary>
            /// TimeSpan.Parse throws on null or unparsable text, so the percentage getters need a
            /// valid time.
            /// </summary>
            private static string ConvertFormattedStringToPercentage(string formattedTime)
            {
                return (TimeSpan.Parse(formattedTime).TotalMinutes / 1440 * 100).ToString(CultureInfo.InvariantCulture);
            }

            /// <summary>
            /// Converts the time value to minutes.
            /// </summary>
            /// <param name="time">The time.</param>
            /// <returns></returns>
            public static int ConvertToMinutes(string time)
            {
                try
                {
                    if (!string.IsNullOrEmpty(time))
                    {
                        int hour;
                        int.TryParse(time.Split(':')[0], out hour);
                        int mins;
                        int.TryParse(time.Split(':')[1], out mins);
                        return hour * 60 + mins;
                    }
                }
                catch
                {
                }
                return -1;
            }
        }
    }
}
