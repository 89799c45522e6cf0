/*
 * Models one wake-up alarm stored as a node, with each setting kept as a named text value through
 * the node's Read/Write helpers. An alarm applies only when today's day of year lies within
 * FromDayOfYear..ToDayOfYear, today's weekday number (1 = Sunday to 7 = Saturday) appears in the
 * comma-separated Days string, and Active is set. IsActive combines these checks, and
 * CountDownAlarm turns them into minutes until the alarm. CountDownAlarmSnooze is called
 * repeatedly with the elapsed time and counts a snooze down in seconds, persisted as SnoozeSeconds
 * beside the whole-minute Snooze value. The static members list, find and create alarms below
 * Controls/WakeUpCalls.
 */
using HouseBaseData.Interface;
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;

namespace HouseBaseData.Controls
{
    public class HBWakeUpCall : HBNode
    {
        /// <summary>
        /// Builds a root from HouseBaseRoot, so it resolves to the same container as the HBRoot
        /// constructor below.
        /// </summary>
        public HBWakeUpCall() : this(new HBRoot(HouseBaseRoot)) { }

        /// <summary>
        /// Resolves to the Controls/WakeUpCalls container that holds all alarms, not to a single
        /// alarm; FindAll, FindByName and Add start from this node to reach its entries.
        /// </summary>
        public HBWakeUpCall(HBRoot hbRoot)
            : this(Path.Combine(hbRoot.HouseBasePath, "Controls", "WakeUpCalls"))
        {
        }

        #region constructors
        public HBWakeUpCall(string hbPath)
            : base(hbPath)
        {
        }

        public HBWakeUpCall(HBNode node)
            : base(node)
        {
        }

        /// <summary>
        /// Resolves directly to one alarm entry, e.g. entryName "Morning" gives
        /// &lt;HouseBasePath&gt;/Controls/WakeUpCalls/Morning.
        /// </summary>
        public HBWakeUpCall(HBRoot hbRoot, string entryName)
            : this(Path.Combine(hbRoot.HouseBasePath, "Controls", "WakeUpCalls", entryName))
        {
        }

        #endregion

        #region public properties

        /// <summary>
        /// Get the local name of node( LocalizedDisplayName).
        /// </summary>
        public string LocalizedDisplayName
        {
            get
            {
                return GetLocalizedText(DisplayName);
            }
        }

        /// <summary>
        /// True, if a wakeup call was active.
        /// </summary>
        public bool Active
        {
            get
            {
                // Defaults to true, so an alarm with no stored Active value counts as switched on
                // in IsActive.
                return ReadBooleanText("Active", true);
            }
            set
            {
                WriteText("Active", value.ToString());
            }
        }

        /// <summary>
        /// Read or write the delaytime if read.
        /// </summary>
        public int Snooze
        {
            get
            {
                // Remaining snooze in whole minutes; CountDownAlarmSnooze rounds its seconds
                // counter into this value, and zero means no snooze is running.
                return ReadIntegerText("Snooze", 0);
            }
            set
            {
                WriteText("Snooze", value.ToString());
            }
        }

        public int StdSnoozeTime
        {
            get
            {
                return ReadIntegerText("StdSnoozeTime", 0);
            }
            set
            {
                WriteText("StdSnoozeTime", value.ToString());
            }
        }

        public int TimeHour
        {
            get
            {
                return ReadIntegerText("TimeHour", 0);
            }
            set
            {
                // Stored zero-padded to two digits, e.g. 7 is written as "07"; TimeMinute uses the
                // same format.
                WriteText("TimeHour", value.ToString("D2"));
            }
        }

        public int TimeMinute
        {
            get
            {
                return ReadIntegerText("TimeMinute", 0);
            }
            set
            {
                WriteText("TimeMinute", value.ToString("D2"));
            }
        }

        public int Volume
        {
            get
            {
                return ReadIntegerText("Volume", 0);
            }
            set
            {
                WriteText("Volume", value.ToString());
            }
        }

        /// <summary>
        /// Get or set the announce sound.
        /// </summary>
        public string AnnounceSound
        {
            get
            {
                return ReadText("AnnounceSound");
            }
            set
            {
                WriteText("AnnounceSound", value);
            }
        }

        /// <summary>
        /// Get or set the description for wake up as HB_Object.
        /// </summary>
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

        /// <summary>
        /// Get or set the MediaTube.
        /// </summary>
        public string MediaTube
        {
            get
            {
                return ReadText("MediaTube");
            }
            set
            {
                WriteText("MediaTube", value);
            }
        }

        /// <summary>
        /// Get or set the playlist to MediaTube.
        /// </summary>
        public string Playlist
        {
            get
            {
                return ReadText("Playlist");
            }
            set
            {
                WriteText("Playlist", value);
            }
        }

        /// <summary>
        /// Get or set the RadioStation to MediaTube.
        /// </summary>
        public string RadioStation
        {
            get
            {
                return ReadText("RadioStation");
            }
            set
            {
                WriteText("RadioStation", value);
            }
        }

        /// <summary>
        /// Get or set the file of all favorites to MediaTube.
        /// </summary>
        public string Favorite
        {
            get
            {
                return ReadText("Favorite");
            }
            set
            {
                WriteText("Favorite", value);
            }
        }

        /// <summary>
        /// Get or set the Programm to start when the WakeupCallevent Active with lock condition.
        /// </summary>
        public string Prg
        {
            get
            {
                return ReadText("Prg");
            }
            set
            {
                WriteText("Prg", value);
            }
        }

        /// <summary>
        /// Get or set the Programm to start when the WakeupCallevent disable.
        /// </summary>
        public string PrgOff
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

        /// <summary>
        ///  Get or set the Programm to start when the WakeupCallevent snooze with lock condition.
        /// </summary>
        public string PrgSnooze
        {
            get
            {
                return ReadText("Prg_Snooze");
            }
            set
            {
                WriteText("Prg_Snooze", value);
            }
        }

        /// <summary>
        ///  Get or set the FromDayOfYear.
        /// </summary>
        public int FromDayOfYear
        {
            get
            {
                // The default 0, together with ToDayOfYear's default 999, makes an alarm with no
                // stored range cover every day of the year, since DayOfYear lies in 1..366.
                return ReadIntegerText("FromDayOfYear", 0);
            }
            set
            {
                WriteText("FromDayOfYear", value.ToString());
            }
        }

        /// <summary>
        ///  Get or set the ToDayOfYear.
        /// </summary>
        public int ToDayOfYear
        {
            get
            {
                return ReadIntegerText("ToDayOfYear", 999);
            }
            set
            {
                WriteText("ToDayOfYear", value.ToString());
            }
        }

        /// <summary>
        /// Get the Condition Alarm, active or deactive.
        /// </summary>
        public bool IsActive
        {
            get
            {
                // DayOfWeek runs from Sunday = 0 to Saturday = 6, so adding one gives the 1..7
                // numbering used in Days, e.g. Monday becomes 2.
                int dayOfWeek = ((int)DateTime.Now.DayOfWeek) + 1;
                if (dayOfWeek == 8)
                {
                    dayOfWeek = 1;
                }
                // Days is checked with a substring match on the digit, so "2,5" accepts Monday (2)
                // and Thursday (5). All conditions must hold: inside the day-of-year range,
                // weekday listed, and Active set.
                return FromDayOfYear <= DateTime.Now.DayOfYear && ToDayOfYear >= DateTime.Now.DayOfYear && Days.Contains(dayOfWeek.ToString()) && Active;
            }
        }

        /// <summary>
        /// Get the time left to wake up Time.
        /// </summary>
        private double CountDownAlarm
        {
            get
            {
                if (IsActive)
                {
                    // Minutes from now until today's alarm time, ignoring seconds: an alarm at
                    // 06:30 checked at 06:10 gives 390 - 370 = 20. Once the time has passed, the
                    // value turns zero or negative, which CountDownAlarmSnooze treats as the alarm
                    // being due.
                    return (((TimeHour * 60) + TimeMinute) - ((DateTime.Now.Hour * 60) + DateTime.Now.Minute));
                }
                else
                {
                    // Large sentinel for an alarm that does not apply today, keeping the countdown
                    // far from the zero-or-below range that marks a due alarm.
                    return 999999;
                }
            }
        }

        /// <summary>
        /// Count the time (by loopTime) to wakeup time with or without snooze.
        /// </summary>
        /// <param name="loopTime">get the eventtime</param>
        public double CountDownAlarmSnooze(double loopTime)
        {
            // Returns the plain countdown in minutes unless the alarm is due and a snooze is
            // pending. loopTime is subtracted from a seconds counter, so it is the time in seconds
            // elapsed since the previous call.
            double countdown = CountDownAlarm;
            double snoozeTime = Snooze;
            if (snoozeTime > 0 && countdown <= 0)
            {
                double snoozeSeconds;
                // The stored SnoozeSeconds is reused only if it parses and, rounded to minutes,
                // still equals Snooze. If Snooze was changed elsewhere (for example set to 5 while
                // 120 seconds were stored, and round(2) != 5), the counter restarts at Snooze *
                // 60.
                if (!double.TryParse(ReadText("SnoozeSeconds"), NumberStyles.Float, CultureInfo.InvariantCulture, out snoozeSeconds)
                    || Math.Round(snoozeSeconds / 60, MidpointRounding.AwayFromZero) != snoozeTime)
                {
                    snoozeSeconds = snoozeTime * 60;
                }
                // Counts down without going below zero, then stores the seconds with the
                // round-trip "R" format and invariant culture so the next parse returns the same
                // value.
                snoozeSeconds = Math.Max(0, snoozeSeconds - loopTime);
                WriteText("SnoozeSeconds", snoozeSeconds.ToString("R", CultureInfo.InvariantCulture));
                snoozeTime = snoozeSeconds / 60;
                // Example: Snooze = 5, no stored seconds, loopTime 10 gives 300 - 10 = 290
                // seconds, returns 4.83 minutes, and Snooze stays round(4.83) = 5, which passes
                // the check above on the next call. Rounding away from zero here and in that check
                // keeps both in step (150 seconds gives 3 in both). When the seconds reach 0,
                // Snooze becomes 0 and later calls return the plain countdown.
                Snooze =(int) Math.Round(snoozeTime, MidpointRounding.AwayFromZero);
                return snoozeTime;
            }
            return countdown;
        }

        /// <summary>
        /// Shutdown alarm, true deactivate else active.
        /// </summary>
        public bool Off
        {
            get
            {
                return ReadBooleanText("Off", false);
            }
            set
            {
                WriteBooleanText("Off", value);
            }
        }

        /// <summary>
        /// Get / Set Status of MediaTube.
        /// </summary>
        public bool TubeStarted
        {
            get
            {
                return ReadBooleanText("TubeStarted", false);
            }
            set
            {
                WriteBooleanText("TubeStarted", value);
            }
        }

        /// <summary>
        /// Get / Set Timediagram of MediaTube to starten.
        /// default.value = 60 Minute
        /// </summary>
        public int OffTime
        {
            get
            {
                // Defaults to 60 when no OffTime value is stored.
                return ReadIntegerText("OffTime", 60);
            }
            set
            {
                WriteText("OffTime", value.ToString());
            }
        }

        /// <summary>
        /// The string for active Day of Week, when int.Parse it gibth the active day.
        /// </summary>
        public string Days
        {
            get
            {
                // Defaults to every weekday, 1 (Sunday) through 7 (Saturday), when no Days value
                // is stored.
                return ReadText("Days", "1,2,3,4,5,6,7");
            }
            set
            {
                WriteText("Days", value);
            }
        }

        /// <summary>
        /// Maps the Days digits back to weekdays, 1 = Sunday to 7 = Saturday. Any other string,
        /// such as "" or "8", falls back to Monday, and null throws because Equals is called on it.
        /// </summary>
        public static DayOfWeek GetDayFromNumber(string day)
        {
            if (day.Equals("1"))
            {
                return DayOfWeek.Sunday;
            }
            else if (day.Equals("2"))
            {
                return DayOfWeek.Monday;
            }
            else if (day.Equals("3"))
            {
                return DayOfWeek.Tuesday;
            }
            else if (day.Equals("4"))
            {
                return DayOfWeek.Wednesday;
            }
            else if (day.Equals("5"))
            {
                return DayOfWeek.Thursday;
            }
            else if (day.Equals("6"))
            {
                return DayOfWeek.Friday;
            }
            else if (day.Equals("7"))
            {
                return DayOfWeek.Saturday;
            }
            return DayOfWeek.Monday;
        }

        public void SetActiveDays(List<DayOfWeek> days)
        {
            // Builds the numbers in Sunday-to-Saturday order whatever the list's order, and
            // ignores duplicates, e.g. {Friday, Monday} gives "2,6," before trimming.
            string myDays = string.Empty;
            if (days.Contains(DayOfWeek.Sunday)) { myDays += "1,"; }
            if (days.Contains(DayOfWeek.Monday)) { myDays += "2,"; }
            if (days.Contains(DayOfWeek.Tuesday)) { myDays += "3,"; }
            if (days.Contains(DayOfWeek.Wednesday)) { myDays += "4,"; }
            if (days.Contains(DayOfWeek.Thursday)) { myDays += "5,"; }
            if (days.Contains(DayOfWeek.Friday)) { myDays += "6,"; }
            if (days.Contains(DayOfWeek.Saturday)) { myDays += "7,"; }
            if (myDays.EndsWith(",")) { myDays.Remove(myDays.Length - 1); }
            // TrimEnd drops the trailing comma; an empty list stores an empty string.
            Days = myDays.TrimEnd(',');
        }

        public List<DayOfWeek> GetActiveDays()
        {
            List<DayOfWeek> dayOfWeek = new List<DayOfWeek>();
            string days = Days;
            // An empty or whitespace Days value yields an empty list rather than the full week.
            if (string.IsNullOrWhiteSpace(days))
            {
                return dayOfWeek;
            }
            // Each digit is found by substring search, so the result always comes in
            // Sunday-to-Saturday order and a repeated number adds its day only once.
            if (days.Contains("1")) { dayOfWeek.Add(DayOfWeek.Sunday); }
            if (days.Contains("2")) { dayOfWeek.Add(DayOfWeek.Monday); }
            if (days.Contains("3")) { dayOfWeek.Add(DayOfWeek.Tuesday); }
            if (days.Contains("4")) { dayOfWeek.Add(DayOfWeek.Wednesday); }
            if (days.Contains("5")) { dayOfWeek.Add(DayOfWeek.Thursday); }
            if (days.Contains("6")) { dayOfWeek.Add(DayOfWeek.Friday); }
            if (days.Contains("7")) { dayOfWeek.Add(DayOfWeek.Saturday); }
            return dayOfWeek;
        }

        /// <summary>
        /// Turns a weekday name, matched case-insensitively, into its Days digit; an unrecognised
        /// name yields an empty string. Enum.TryParse also accepts numeric text, so "3" is read as
        /// DayOfWeek value 3 (Wednesday) and returns "4".
        /// </summary>
        public static string GetNumberFromDay(string day)
        {
            DayOfWeek dayWeek;
            if (System.Enum.TryParse<DayOfWeek>(day, true, out dayWeek))
            {
                switch (dayWeek)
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
                    default:
                        break;
                }
            }
            return string.Empty;
        }

        public void AddActiveDay(DayOfWeek day)
        {
            // With no days set, the single digit is stored on its own.
            if (string.IsNullOrEmpty(Days))
            {
                Days = GetNumberFromDay(day.ToString());
            }
            else
            {
                // The Contains check stops duplicates. Otherwise the new digit is prepended, every
                // entry is parsed as an int and the list is re-sorted: Days "2,5" plus Sunday
                // gives "1,2,5". int.Parse throws on any entry that is not a number.
                if (!Days.Contains(GetNumberFromDay(day.ToString())))
                {
                    string days = GetNumberFromDay(day.ToString()) + "," + Days;
                    Days = string.Join(",", days.Split(',').Select(x => int.Parse(x)).OrderBy(x => x));
                }
            }
        }

        public void RemoveActiveDay(DayOfWeek day)
        {
            if (string.IsNullOrEmpty(Days))
            {
                return;               
            }
            else
            {
                if (Days.Contains(GetNumberFromDay(day.ToString())))
                {
                    // Replace removes the digit but leaves an empty slot, e.g. "2,3,5" minus
                    // Tuesday becomes "2,,5"; RemoveEmptyEntries drops that slot before
                    // re-sorting, giving "2,5".
                    string days = Days.Replace(GetNumberFromDay(day.ToString()),string.Empty);
                    Days = string.Join(",", days.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries).Select(x => int.Parse(x)).OrderBy(x => x));
                }

            }
        }
        #endregion

        #region public static

        public static List<HBWakeUpCall> FindAll(HBRoot hbRoot = null)
        {
            // With no root given, HouseBaseRoot is used; every sub node of the WakeUpCalls
            // container is wrapped as an alarm.
            if (hbRoot == null) 
                hbRoot = new HBRoot(HouseBaseRoot);
            return new HBWakeUpCall(hbRoot).SubNodes.Select(subNode => new HBWakeUpCall(subNode)).ToList();
        }

        public static HBWakeUpCall FindByName(string wakeUpName, HBRoot hbRoot = null)
        {
            if (hbRoot == null) hbRoot = new HBRoot(HouseBaseRoot);
            // Wraps whatever GetSubNode returns for the name; no existence check is made here.
            return new HBWakeUpCall(new HBWakeUpCall(hbRoot).GetSubNode(wakeUpName));
        }

        public static HBWakeUpCall Add(string name, string description, HBRoot hbRoot = null)
        {
            if (hbRoot == null) hbRoot = new HBRoot(HouseBaseRoot);
            // A blank or whitespace name is replaced by "New". Days is written explicitly so the
            // new alarm covers all seven weekdays before any day is chosen.
            HBWakeUpCall wakeUpCall = new HBWakeUpCall(new HBWakeUpCall(hbRoot).CreateSubNode(string.IsNullOrWhiteSpace(name) ? "New" : name, true));
            wakeUpCall.Description = description;
            wakeUpCall.Days = "1,2,3,4,5,6,7";
            return wakeUpCall;
        }

        #endregion
    }
}
