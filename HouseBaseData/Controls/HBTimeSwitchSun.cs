/*
 * Works out, for the current day, the minute at which the sun reaches configured angles, and
 * stores those minutes as on/off times for sun-based time switches. PrepareSunTimes keeps a
 * caller-held list of MemorySunTimes in step with the active switch folders under
 * Controls/TimeSwitchSun. It also adds a "display" entry and, in automatic time-of-day mode, three
 * status entries, and flags which entries need recalculation. CalculateSunTimes steps through the
 * day minute by minute, matching the sun angle against SunUp before noon and SunDown after noon.
 * PrepareAndCalculateSunTimes chains both steps and writes the results, which GetNexTime and
 * GetNextActiveDay later read back from each switch's "SunTimes" text. If the returned list is
 * passed in again, entries already computed today with unchanged angles are skipped.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using HouseBaseData.Helper;
using System.IO;

namespace HouseBaseData.Controls
{
	/// <summary>
	/// Implements TimeSwitchSun
	/// Inherited Properties:
	/// Time
	/// </summary>
	public class HBTimeSwitchSun : HBTimeSwitch
	{
		public HBTimeSwitchSun(string houseBasePath)
			: base(houseBasePath)
		{
		}

		/// <summary>
		/// Points at the TimeSwitchSun parent folder rather than at a single entry.
		/// </summary>
		public HBTimeSwitchSun(HBRoot hbRoot)
			: base(Path.Combine(hbRoot.HouseBasePath, "Controls", "TimeSwitchSun"))
		{
		}

		#region Static methods

		/// <summary>
		/// Returns null when no folder of that name exists; a null root falls back to
		/// HouseBaseRoot.
		/// </summary>
		public static HBTimeSwitchSun GetByEntryName(string entryName, string houseBaseRoot = null)
		{
			if (houseBaseRoot == null) houseBaseRoot = HBNode.HouseBaseRoot;

			string entryPath = Path.Combine(houseBaseRoot, "Controls", "TimeSwitchSun", entryName);

			if (Directory.Exists(entryPath)) return new HBTimeSwitchSun(entryPath);

			else return null;
		}

		public static HBTimeSwitchSun CreateNewSunSwitch(string houseBaseRoot = null)
		{
			if (houseBaseRoot == null) houseBaseRoot = HBNode.HouseBaseRoot;

			// The folder name is "New" followed by the current time down to milliseconds, so each
			// call gets its own folder unless two calls fall in the same millisecond.
			HBTimeSwitchSun newSwitch = new HBTimeSwitchSun(Path.Combine(houseBaseRoot, "Controls", "TimeSwitchSun", "New" + DateTime.Now.ToString("yyyyMMddHHmmssfff")));

			newSwitch.MakePath();

			return newSwitch;
		}

		/// <summary>
		/// Creates the parent folder if it is missing, so an empty list comes back instead of an
		/// exception; each subdirectory becomes one entry, active or not.
		/// </summary>
		public static List<HBTimeSwitchSun> GetAllEntries(string houseBaseRoot = null)
		{
			if (houseBaseRoot == null) houseBaseRoot = HBNode.HouseBaseRoot;

			string timeSwitchPath = Path.Combine(houseBaseRoot, "Controls", "TimeSwitchSun");

			if (!Directory.Exists(timeSwitchPath)) IOAccess.DirectoryCreate(timeSwitchPath);

			List<HBTimeSwitchSun> allEntryList = new List<HBTimeSwitchSun>();

			//Directory nach Verzeichnissen durchsuchen
			foreach (string directory in Directory.GetDirectories(timeSwitchPath))
			{
				allEntryList.Add(new HBTimeSwitchSun(directory));
			}

			return allEntryList;
		}

		/// <summary>
		/// Stored under the key "SunOn" with a default of 360; CalculateSunTimes treats 360 as "no
		/// morning angle" and skips the morning match.
		/// </summary>
		public double SunUp { get { return ReadFloatText("SunOn", 360F); } set { WriteText("SunOn", value.ToString(), false); } }

		/// <summary>
		/// Stored under "SunOff" with a default of -360, which CalculateSunTimes treats as "no
		/// evening angle".
		/// </summary>
		public double SunDown { get { return ReadFloatText("SunOff", -360F); } set { WriteText("SunOff", value.ToString(), false); } }

		/// <summary>
		/// Reads the "SunRiseSet" text of the parent folder and splits it at the first ';'. Empty
		/// text yields a default pair whose keys and values are both DateTime.MinValue.
		/// </summary>
		public static KeyValuePair<DateTime, DateTime> GetSunRiseSetTimes(string houseBaseRoot = null)
		{
			if (houseBaseRoot == null) houseBaseRoot = HBNode.HouseBaseRoot;

			string timeSwitchPath = Path.Combine(houseBaseRoot, "Controls", "TimeSwitchSun");

			if (!Directory.Exists(timeSwitchPath)) IOAccess.DirectoryCreate(timeSwitchPath);

			HBNode hbNode = new HBNode(timeSwitchPath);
			string source = hbNode.ReadText("SunRiseSet", "", false);

			if (string.IsNullOrWhiteSpace(source)) return new KeyValuePair<DateTime, DateTime>();

			string sunRiseTimes = source.Substring(0, source.IndexOf(";", StringComparison.Ordinal));
			string sunSetTimes = source.Substring(source.IndexOf(";", StringComparison.Ordinal) + 1);

			// The text is parsed with the same "dd.MM.yyyy HH:mm:ss" format that SetSunRiseSetTimes
			// writes.
			return new KeyValuePair<DateTime, DateTime>(DateTime.ParseExact(sunRiseTimes, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture), DateTime.ParseExact(sunSetTimes, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.CurrentCulture));
		}

		/// <summary>
		/// Offsets are minutes after today's midnight, so 420 and 1230 are stored as today at
		/// 07:00:00 and 20:30:00, joined by ';'.
		/// </summary>
		public static void SetSunRiseSetTimes(int sunRiseInMinutes, int sunSetInMinutes, string houseBaseRoot = null)
		{
			if (houseBaseRoot == null) houseBaseRoot = HBNode.HouseBaseRoot;

			string timeSwitchPath = Path.Combine(houseBaseRoot, "Controls", "TimeSwitchSun");

			if (!Directory.Exists(timeSwitchPath)) IOAccess.DirectoryCreate(timeSwitchPath);

			HBNode hbNode = new HBNode(timeSwitchPath);

			hbNode.WriteText("SunRiseSet", DateTime.Today.AddMinutes(sunRiseInMinutes).ToString("dd.MM.yyyy HH:mm:ss") + ";" + DateTime.Today.AddMinutes(sunSetInMinutes).ToString("dd.MM.yyyy HH:mm:ss"), false);
		}

		public static List<MemorySunTimes> PrepareAndCalculateSunTimes(List<MemorySunTimes> sunTimes, double latitude, double longitude, string houseBaseRoot = null)
		{
			sunTimes = PrepareSunTimes(sunTimes, houseBaseRoot);

			// When no entry is flagged for calculation, nothing is computed or written and the
			// prepared list is returned as is.
			if (sunTimes.Any(o => o.Calculate))
			{
				sunTimes = CalculateSunTimes(sunTimes, latitude, longitude);

				if (sunTimes.Any(o => o.EntryName.Equals("display", StringComparison.CurrentCultureIgnoreCase)))
				{
					MemorySunTimes display = sunTimes.First(o => o.EntryName.Equals("display", StringComparison.CurrentCultureIgnoreCase));

					// The display entry's results become the sunrise/sunset pair that
					// GetSunRiseSetTimes reads.
					SetSunRiseSetTimes(display.SunOnInMinutes, display.SunOffInMinutes, houseBaseRoot);
				}

				if (sunTimes.Any(o => o.EntryName.Equals("StatusDayMorning", StringComparison.CurrentCultureIgnoreCase)))
				{
					// PrepareSunTimes adds the three status entries together, so this call runs
					// whenever any of the evening and night lookups below can run.
					HBTimeSwitch.CreateTimeOfDayEntries(houseBaseRoot);

					MemorySunTimes dayMorning = sunTimes.First(o => o.EntryName.Equals("StatusDayMorning", StringComparison.CurrentCultureIgnoreCase));
					HBTimeSwitch timeSwitch = HBTimeSwitch.FindByEntryName(AutomaticDayTimeMorning, houseBaseRoot);
					// Morning uses the on minute, while evening and night use the off minute,
					// since those entries have only an evening angle; an on minute of 412 gives
					// "06:52".
					timeSwitch.Times = new List<HBTimeSwitch.Time>
					{
						new HBTimeSwitch.Time {TimeOn = new DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day).AddMinutes(dayMorning.SunOnInMinutes).ToString("HH:mm")}
					};
				}

				if (sunTimes.Any(o => o.EntryName.Equals("StatusDayEvening", StringComparison.CurrentCultureIgnoreCase)))
				{
					MemorySunTimes dayEvening = sunTimes.First(o => o.EntryName.Equals("StatusDayEvening", StringComparison.CurrentCultureIgnoreCase));
					HBTimeSwitch timeSwitch = HBTimeSwitch.FindByEntryName(AutomaticDayTimeEvening, houseBaseRoot);
					timeSwitch.Times = new List<HBTimeSwitch.Time>
					{
						new HBTimeSwitch.Time {TimeOn = new DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day).AddMinutes(dayEvening.SunOffInMinutes).ToString("HH:mm")}
					};
				}

				if (sunTimes.Any(o => o.EntryName.Equals("StatusDayNight", StringComparison.CurrentCultureIgnoreCase)))
				{
					MemorySunTimes dayNight = sunTimes.First(o => o.EntryName.Equals("StatusDayNight", StringComparison.CurrentCultureIgnoreCase));
					HBTimeSwitch timeSwitch = HBTimeSwitch.FindByEntryName(AutomaticDayTimeNight, houseBaseRoot);
					timeSwitch.Times = new List<HBTimeSwitch.Time>
					{
						new HBTimeSwitch.Time {TimeOn = new DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day).AddMinutes(dayNight.SunOffInMinutes).ToString("HH:mm")}
					};
				}

				//Calculate Sun times
				foreach (MemorySunTimes suntimes in sunTimes.Where(o => !o.EntryName.Equals("display") && !o.EntryName.Equals("StatusDayMorning") && !o.EntryName.Equals("StatusDayEvening") && !o.EntryName.Equals("StatusDayNight")))
				{
					string sunOn;
					// A zero minute is written as "0" rather than "00:00". GetNexTime's HH:mm
					// parse then fails on it and treats that side as absent, so an entry with only
					// a morning angle might store "06:52|0".
					if (suntimes.SunOnInMinutes != 0)
					{
						sunOn = new DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day).AddMinutes(suntimes.SunOnInMinutes).ToString("HH:mm");
					}
					else
					{
						sunOn = "0";
					}

					string sunOff;
					if (suntimes.SunOffInMinutes != 0)
					{
						sunOff = new DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day).AddMinutes(suntimes.SunOffInMinutes).ToString("HH:mm");
					}
					else
					{
						sunOff = "0";
					}

					// Stored as "on|off", the format GetNexTime and GetNextActiveDay split on '|'.
					suntimes.SunSwitch.WriteText("SunTimes", sunOn + "|" + sunOff, false);
				}
			}

			return sunTimes;
		}

		/// <summary>
		/// Aktuallisiert die Liste um alle TimeSwitch Eintraege
		/// </summary>
		public static List<MemorySunTimes> PrepareSunTimes(List<MemorySunTimes> sunTimes, string houseBaseRoot = null)
		{
			if (sunTimes == null) sunTimes = new List<MemorySunTimes>();

			if (houseBaseRoot == null) houseBaseRoot = HBNode.HouseBaseRoot;

			// Freshness is judged by day of year alone, both here and for the fixed entries below.
			int todayDayOfYear = DateTime.Now.DayOfYear;

			List<HBTimeSwitchSun> sunSwitchList = GetAllEntries(houseBaseRoot);

			// Only switches active at this moment take part; the others are left out of the list
			// and can be pruned at the end.
			if (sunSwitchList != null) sunSwitchList = sunSwitchList.Where(o => o.IsActive(DateTime.Now)).ToList();

			if (sunSwitchList != null && sunSwitchList.Any())
			{
				foreach (HBTimeSwitchSun sunSwitch in sunSwitchList)
				{
					if (sunTimes.Any(o => o.EntryName.Equals(sunSwitch.EntryName)))
					{
						MemorySunTimes sunTime = sunTimes.Find(o => o.EntryName.Equals(sunSwitch.EntryName));

						// An entry is reused when it was computed today and both angles are within
						// 0.1 degree of the switch's current values. Otherwise its best distances
						// are reset, so the next search accepts the first match within 1 degree.
						if (sunTime.CalcDay.DayOfYear == todayDayOfYear && Math.Abs(sunTime.SunUp - sunSwitch.SunUp) < 0.1 && Math.Abs(sunTime.SunDown - sunSwitch.SunDown) < 0.1)
						{
							sunTime.Calculate = false;
						}
						else
						{
							sunTime.Calculate = true;
							sunTime.DistanceOn = double.MaxValue;
							sunTime.DistanceOff = double.MaxValue;

							sunTime.SunUp = sunSwitch.SunUp;
							sunTime.SunDown = sunSwitch.SunDown;
						}
					}
					else
					{
						sunTimes.Add(new MemorySunTimes {EntryName = sunSwitch.EntryName, SunSwitch = sunSwitch, SunUp = sunSwitch.SunUp, SunDown = sunSwitch.SunDown, Calculate = true, DistanceOn = double.MaxValue, DistanceOff = double.MaxValue});
					}
				}
			}

			//Darstellung / Beginn des Tages
			if (!sunTimes.Any(o => o.EntryName.Equals("display")))
			{
				// The display entry targets -1 degree on both sides, giving one time near sunrise
				// and one near sunset.
				sunTimes.Add(new MemorySunTimes {EntryName = "display", SunUp = -1, SunDown = -1, Calculate = true, DistanceOn = double.MaxValue, DistanceOff = double.MaxValue});
			}
			else
			{
				MemorySunTimes displayTimes = sunTimes.First(o => o.EntryName.Equals("display"));
				displayTimes.Calculate = displayTimes.CalcDay.DayOfYear != todayDayOfYear;

				if (displayTimes.Calculate)
				{
					displayTimes.DistanceOn = double.MaxValue;
					displayTimes.DistanceOff = double.MaxValue;
				}
			}

			// True when the three status entries are expected, which raises the pruning threshold
			// below from 1 to 4 extra entries.
			bool status = false;

			//StatusTimeOfDay TimeSwitchen Aktualisieren
			HBRoot hbRoot = new HBRoot(houseBaseRoot);

			if (new Status.HBStatus(hbRoot).StatusTimeOfDay.AutomaticMode)
			{
				status = true;

				if (!sunTimes.Any(o => o.EntryName.Equals("StatusDayMorning")))
				{
					// The morning status entry has only a morning angle (SunDown -360). The
					// evening entry below has only an evening angle (SunUp 360), and the night
					// entry targets -7 degrees after noon.
					sunTimes.Add(new MemorySunTimes {EntryName = "StatusDayMorning", SunUp = -1, SunDown = -360, Calculate = true, DistanceOn = double.MaxValue, DistanceOff = double.MaxValue});
				}
				else
				{
					MemorySunTimes statusDayMorningTimes = sunTimes.First(o => o.EntryName.Equals("StatusDayMorning"));
					statusDayMorningTimes.Calculate = statusDayMorningTimes.CalcDay.DayOfYear != todayDayOfYear;

					if (statusDayMorningTimes.Calculate)
					{
						statusDayMorningTimes.DistanceOn = double.MaxValue;
						statusDayMorningTimes.DistanceOff = double.MaxValue;
					}
				}

				if (!sunTimes.Any(o => o.EntryName.Equals("StatusDayEvening")))
				{
					sunTimes.Add(new MemorySunTimes {EntryName = "StatusDayEvening", SunUp = 360, SunDown = -1, Calculate = true, DistanceOn = double.MaxValue, DistanceOff = double.MaxValue});
				}
				else
				{
					MemorySunTimes statusDayEveningTimes = sunTimes.First(o => o.EntryName.Equals("StatusDayEvening"));
					statusDayEveningTimes.Calculate = statusDayEveningTimes.CalcDay.DayOfYear != todayDayOfYear;

					if (statusDayEveningTimes.Calculate)
					{
						statusDayEveningTimes.DistanceOn = double.MaxValue;
						statusDayEveningTimes.DistanceOff = double.MaxValue;
					}
				}

				if (!sunTimes.Any(o => o.EntryName.Equals("StatusDayNight")))
				{
					sunTimes.Add(new MemorySunTimes {EntryName = "StatusDayNight", SunUp = 360, SunDown = -7, Calculate = true, DistanceOn = double.MaxValue, DistanceOff = double.MaxValue});
				}
				else
				{
					MemorySunTimes statusDayNightTimes = sunTimes.First(o => o.EntryName.Equals("StatusDayNight"));
					statusDayNightTimes.Calculate = statusDayNightTimes.CalcDay.DayOfYear != todayDayOfYear;

					if (statusDayNightTimes.Calculate)
					{
						statusDayNightTimes.DistanceOn = double.MaxValue;
						statusDayNightTimes.DistanceOff = double.MaxValue;
					}
				}
			}

			// Pruning runs only when the list holds more than the active switches plus the fixed
			// entries. For example, with 2 active switches in automatic mode the threshold is 6,
			// so a list of 7 is rebuilt.
			if (sunSwitchList != null && sunTimes.Count > sunSwitchList.Count + (status ? 4 : 1))
			{
				List<MemorySunTimes> newSunTimes = new List<MemorySunTimes>();

				foreach (MemorySunTimes sunTime in sunTimes)
				{
					// Status entries left over from automatic mode are dropped once that mode is
					// off.
					if (!status && (sunTime.EntryName.Equals("StatusDayMorning") || sunTime.EntryName.Equals("StatusDayEvening") || sunTime.EntryName.Equals("StatusDayNight"))) continue;

					// An entry survives if its switch still exists and is in the active list, or
					// if it is "display", or if it is a status entry while automatic mode is on.
					if (sunTime.SunSwitch == null || !sunTime.SunSwitch.Exists() || !sunSwitchList.Any(o => o.EntryName.Equals(sunTime.EntryName))) if (!sunTime.EntryName.Equals("display", StringComparison.CurrentCultureIgnoreCase) && (!status || (!sunTime.EntryName.Equals("StatusDayMorning") && !sunTime.EntryName.Equals("StatusDayEvening") && !sunTime.EntryName.Equals("StatusDayNight")))) continue;

					newSunTimes.Add(sunTime);
				}

				sunTimes = newSunTimes;
			}

			return sunTimes;
		}

		public static List<MemorySunTimes> CalculateSunTimes(List<MemorySunTimes> sunTimes, double latitude, double longitude)
		{
			// Starts at today's midnight; the loop runs 1441 steps, so the last step checks
			// midnight of the next day.
			DateTime calcDateTime = new DateTime(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day, 0, 0, 0);

			for (int i = 0; i <= 1440; i++)
			{
				//Lauf um 1440 Minuten / Tag

				bool morning = calcDateTime.Hour < 12;

				// Computed once per minute and shared by all entries still being calculated.
				double sunAngle = Helper.SunHelper.SunPosition.CalculateSunAngle(calcDateTime, latitude, longitude);

				foreach (MemorySunTimes sun in sunTimes.Where(sun => sun.Calculate))
				{
					double distance;

					//Wenn am Morgen und SunUp die 0 noch nicht überschritten hat
					if (morning && Math.Abs(sun.SunUp - 360) > 0.1)
					{
						// A distance is measured only when the target angle and the sun angle are
						// on the same side of the horizon; otherwise this minute is skipped for
						// the entry. For a target of -1 and an angle of -1.4, the distance is 1 -
						// 1.4 = -0.4, made positive as 0.4.
						if (sun.SunUp < 0 && sunAngle < 0)
						{
							//Before netral point
							distance = (sun.SunUp * -1) - (sunAngle * -1);
						}
						else if (sun.SunUp >= 0 && sunAngle >= 0)
						{
							//After netral point
							distance = sunAngle - sun.SunUp;
						}
						else continue;

						if (distance < 0) distance *= -1;

						// Within 1 degree, the minute with the smallest distance so far wins,
						// because DistanceOn keeps the best gap found.
						if (distance <= 1)
						{
							if (sun.DistanceOn > distance)
							{
								// Minutes since midnight, so 06:52 gives 412.
								sun.SunOnInMinutes = (calcDateTime.Hour * 60) + calcDateTime.Minute;
								// This date is what PrepareSunTimes compares against to decide
								// whether today's values can be reused.
								sun.CalcDay = DateTime.Today;
								sun.DistanceOn = distance;
							}
						}
						else
						{
							if (Math.Abs(sun.DistanceOff - double.MaxValue) > 0.1 && distance > 0.1 && Math.Abs(sun.SunDown - double.MinValue) < 0.01)
							{
								//Skip this calculation no more needed
								sun.Calculate = false;
							}
						}
					}
					//Ansonsten wenn am Abend und SunDown die -360 noch nicht überschritten hat
					else if (!morning && Math.Abs(sun.SunDown - (-360)) > 0.1)
					{
						if (sun.SunDown < 0 && sunAngle < 0)
						{
							//Before netral point
							distance = (sun.SunDown * -1) - (sunAngle * -1);
						}
						else if (sun.SunDown >= 0 && sunAngle >= 0)
						{
							//After netral point
							distance = sunAngle - sun.SunDown;
						}
						else continue;

						if (distance < 0) distance *= -1;

						if (distance <= 1)
						{
							// Compares the same gap as distance, because both branches above
							// reduce to the sun angle minus SunDown.
							if (sun.DistanceOff > Math.Abs(sun.SunDown - sunAngle))
							{
								sun.SunOffInMinutes = (calcDateTime.Hour * 60) + calcDateTime.Minute;
								sun.CalcDay = DateTime.Today;
								sun.DistanceOff = distance;
							}
						}
						else
						{
							// Once an evening match has been recorded and the angle has moved more
							// than 1 degree away, the entry stops calculating, since the best
							// minute can no longer improve.
							if (Math.Abs(sun.DistanceOff - double.MaxValue) > 0.1 && distance > 0.1)
							{
								//Skip this calculation no more needed
								sun.Calculate = false;
							}
						}
					}
				}

				// Ends the minute loop early once every entry has stopped calculating.
				if (!sunTimes.Any(o => o.Calculate))
				{
					//Zeitberechnung beenden da alle endwerte Berechnet wurden
					break;
				}

				//Zeit um 1 Minute addieren
				calcDateTime = calcDateTime.AddMinutes(1);
			}

			return sunTimes;
		}

		/// <summary>
		/// Returns true with the morning time or false with the evening time. A default pair
		/// (false, null) comes back when no "SunTimes" text is stored or when neither angle is
		/// configured.
		/// </summary>
		public KeyValuePair<bool, string> GetNexTime(DateTime prevTime)
		{
			List<DateTime> times = new List<DateTime>();
			string source = ReadText("SunTimes", "", false);
			
			//SunTimes: "09:15|21:23"
			if (string.IsNullOrWhiteSpace(source)) return new KeyValuePair<bool, string>();
			
			string[] timesSplit = source.Split('|');

			//Times Array Structure: [0]=morning; [1]=evening
			DateTime timeSplit;
			// A side that fails to parse, such as the "0" written for a missing minute, becomes
			// DateTime.MinValue, which marks that side as absent.
			if (DateTime.TryParseExact(timesSplit[0], "HH:mm", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, out timeSplit)) times.Add(timeSplit);
			else times.Add(DateTime.MinValue);
			if (DateTime.TryParseExact(timesSplit[1], "HH:mm", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, out timeSplit)) times.Add(timeSplit);
			else times.Add(DateTime.MinValue);

			//Is timeswitch active today
			if (IsDateActive(DateTime.Now, null))
			{
				//Zeit vorher am Morgen oder am Abend
				if (times[0] != DateTime.MinValue && DateTime.Now.Hour <= times[0].Hour && (DateTime.Now.Hour < times[0].Hour || DateTime.Now.Minute < times[0].Minute))
				{
					return new KeyValuePair<bool, string>(true, times[0].ToString("HH:mm"));
				}
				
				if (times[1] != DateTime.MinValue && DateTime.Now.Hour <= times[1].Hour && (DateTime.Now.Hour < times[1].Hour || DateTime.Now.Minute < times[1].Minute))
				{
					return new KeyValuePair<bool, string>(false, times[1].ToString("HH:mm"));
				}
			}

			// When today is inactive or both times have passed, the morning time is preferred if a
			// morning angle is configured, otherwise the evening time; a missing side formats as
			// "00:00".
			if (Math.Abs(Math.Abs(SunUp) - 360) > 0.1f)
			{
				return new KeyValuePair<bool, string>(true, times[0].ToString("HH:mm"));
			}

			if (Math.Abs(Math.Abs(SunDown) - 360) > 0.1f)
			{
				return new KeyValuePair<bool, string>(false, times[1].ToString("HH:mm"));
			}

			return new KeyValuePair<bool, string>();
		}

		/// <summary>
		/// Returns next active date from given date
		/// </summary>
		/// <param name="dateTime">Date to check</param>
		/// <returns>Next active date or DateTime.MinValue if none found</returns>
		public DateTime GetNextActiveDay(DateTime dateTime)
		{
			try
			{
				// With no active weekdays there is no next day, so DateTime.MinValue comes back at
				// once.
				List<DayOfWeek> activeDays = GetActiveDays();

				if (!activeDays.Any()) return DateTime.MinValue;

				if (IsDateActive(dateTime, activeDays))
				{
					List<DateTime> times = new List<DateTime>();
					string source = ReadText("SunTimes", "", false);
					bool timeOver = false;

					//SunTimes: "09:15|21:23"
					if (!string.IsNullOrWhiteSpace(source))
					{
						string[] timesSplit = source.Split('|');

						//Times Array Structure: [0]=morning; [1]=evening
						DateTime timeSplit;
						if (DateTime.TryParseExact(timesSplit[0], "HH:mm", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, out timeSplit)) times.Add(timeSplit);
						else times.Add(DateTime.MinValue);
						if (DateTime.TryParseExact(timesSplit[1], "HH:mm", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, out timeSplit)) times.Add(timeSplit);
						else times.Add(DateTime.MinValue);

						//Zeit vorher am Morgen oder am Abend
						if (times[0] != DateTime.MinValue && DateTime.Now.Hour <= times[0].Hour && (DateTime.Now.Hour < times[0].Hour || DateTime.Now.Minute < times[0].Minute))
						{
							timeOver = true;
						}

						// timeOver is set when either stored time is still ahead of the current
						// clock, meaning the switch still fires today.
						if (times[1] != DateTime.MinValue && DateTime.Now.Hour <= times[1].Hour && (DateTime.Now.Hour < times[1].Hour || DateTime.Now.Minute < times[1].Minute))
						{
							timeOver = true;
						}
					}

					// The given date is returned itself only when it is an active day and a time
					// is still ahead.
					if (timeOver) return dateTime;
				}
			}
			catch (Exception)
			{
				//Do nothing
			}

			// Reached when no time remains today, the date is inactive, or anything above threw,
			// since exceptions are swallowed.
			return GetNextActiveTodayAfterToday(dateTime);
		}

		public bool WasValueCalculatedToday()
		{
			// False when the file does not exist; otherwise true when its last write falls on
			// today's day of year.
			if (!File.Exists(HouseBasePath + "\\SunTimes.txt")) return false;

			return File.GetLastWriteTime(HouseBasePath + "\\SunTimes.txt").DayOfYear == DateTime.Today.DayOfYear;
		}

		#endregion

		protected override void MigrateToNewerVersion()
		{
		}
	}

	/// <summary>
	/// TimeSwitchSun PreCalc Class
	/// </summary>
	public class MemorySunTimes
	{
		/// <summary>
		/// Matches switch folder names; "display", "StatusDayMorning", "StatusDayEvening" and
		/// "StatusDayNight" are reserved for the fixed entries.
		/// </summary>
		public string EntryName { get; set; }

		/// <summary>
		/// Null for the fixed entries, which have no switch folder of their own.
		/// </summary>
		public HBTimeSwitchSun SunSwitch { get; set; }

		/// <summary>
		/// Target angle in degrees before noon; 360 disables the morning match.
		/// </summary>
		public double SunUp { get; set; }

		/// <summary>
		/// Target angle in degrees after noon; -360 disables the evening match.
		/// </summary>
		public double SunDown { get; set; }

		/// <summary>
		/// Smallest angle gap found so far for the on time; double.MaxValue means no match yet.
		/// </summary>
		public double DistanceOn { get; set; }

		public double DistanceOff { get; set; }

		public DateTime CalcDay { get; set; }

		/// <summary>
		/// Minutes after midnight, filled in by CalculateSunTimes.
		/// </summary>
		public int SunOnInMinutes { get; set; }

		public int SunOffInMinutes { get; set; }

		/// <summary>
		/// Set by PrepareSunTimes; CalculateSunTimes clears it when an entry is finished.
		/// </summary>
		public bool Calculate { get; set; }

		/// <summary>
		/// Formats the minute offset as a clock time, so 412 gives "06:52".
		/// </summary>
		public string OnToString { get { return DateTime.Today.AddMinutes(SunOnInMinutes).ToString("HH:mm"); } }

		public string OffToString { get { return DateTime.Today.AddMinutes(SunOffInMinutes).ToString("HH:mm"); } }

		public override string ToString()
		{
			return EntryName;
		}
	}
}
