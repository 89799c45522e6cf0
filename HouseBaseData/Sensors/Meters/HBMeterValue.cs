/*
 * Wraps one meter's node in the house-base tree and stores all of its data as text entries. The
 * current value, display settings and limits sit on the node itself. Time-stamped history sits
 * under "History", aggregated Min/Max/Avr value files under "Values", and trigger subnodes under
 * "Triggers". History lines have the form "dd.MM.yyyy HH:mm:ss;value" and are parsed by
 * HistoryValue. Value files carry their time window in their name, and GetEntryDateTime turns that
 * into a timestamp relative to the stored "Now" time, which the time-span queries then filter on.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;

namespace HouseBaseData.Sensors.Meters
{
    public class HBMeterValue : HBNode
    {
        public HBMeterValue(string houseBasePath) : base(houseBasePath)
        {
        }

        public HBMeterValue(HBNode node) : base(node)
        {
        }

        public HBNode Graphics => GetSubNode("Graphics");
        public HBNode History => GetSubNode("History");
        public HBNode TriggerNode => GetSubNode("Triggers");
        /// <summary>
        /// Builds a fresh HBMeterTrigger wrapper for each subnode on every access, so adding to the
        /// returned list changes nothing stored; new triggers go through CreateNewMeterTrigger.
        /// </summary>
        public List<HBMeterTrigger> Triggers => TriggerNode.SubNodes.Select(triggersub => new HBMeterTrigger(triggersub)).ToList();


        public HBNode ValuesFolder => GetSubNode("Values");

        /// <summary>
        /// Prüft ob überhaupt Daten vorhanden sind.
        /// </summary>
        /// <returns></returns>
        public bool ValueDataExists()
        {
            // Checks only that the Values node exists, not that it holds any files.
            return GetSubNode("Values").Exists();
        }

        private List<string> ValueFiles
        {
            get
            {
                List<string> result;
                try
                {
                    // Any exception from the lookup yields an empty list, so Values, ValuesMin,
                    // ValuesMax and ValuesAvr return empty lists instead of throwing.
                    result = ValuesFolder.FindAttributes("*.txt");
                }
                catch (Exception)
                {
                    result = new List<string>();
                }

                return result;
            }
        }

        public string HistoryNow
        {
            get
            {
                // The In/Out file set is chosen by whether any History .txt name contains "out",
                // case-insensitively. The getter returns the raw stored text, including the
                // timestamp prefix the setter adds.
                return History.FindAttributes("*.txt").Any(o => o.ToLower().Contains("out"))
                    ? History.ReadText("OutPNow")
                    : History.ReadText("InPNow");
            }
            set
            {
                // The current local time is prefixed in the history line format, so GetNowTime can
                // parse this entry back through HistoryValue.
                if (History.FindAttributes("*.txt").Any(o => o.ToLower().Contains("out")))
                    History.WriteText("OutPNow", DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") + ";" + value);
                else
                    History.WriteText("InPNow", DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") + ";" + value);
            }
        }

        public string HistoryOneYear
        {
            get
            {
                return History.FindAttributes("*.txt").Any(o => o.ToLower().Contains("out"))
                    ? History.ReadText("OutP1J")
                    : History.ReadText("InP1J");
            }
            set
            {
                // Unlike HistoryNow, no timestamp is added here; AddValueToHistoryOneYear builds
                // the dated line.
                if (History.FindAttributes("*.txt").Any(o => o.ToLower().Contains("out")))
                    History.WriteText("OutP1J", value);
                else
                    History.WriteText("InP1J", value);
            }
        }

        public void AddValueToHistoryOneYear(string value)
        {
            var before = HistoryOneYear;
            // The new line is prepended, so this file is newest-first; nothing is removed from it
            // here.
            HistoryOneYear = DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss") + ";" + value + Environment.NewLine + before;
        }

        public void AddValueToHistoryOneHour(string value)
        {
            // Keeps only entries from the last hour and appends the new one, writing the result
            // back oldest-first. Example: entries at 09:10 and 10:05, called at 10:30, give a
            // cutoff of 09:30, so the result is [10:05, 10:30]. Each access to OneHourValues
            // re-reads and parses the file.
            var newList = new List<KeyValuePair<DateTime, string>>();

            // When no entry is old, all are copied unchanged; when there are none, only the new
            // entry is written.
            if (OneHourValues.Any(o => o.Key < DateTime.Now.Subtract(new TimeSpan(1, 0, 0))))
            {
                foreach (var ovalue in OneHourValues)
                    if (ovalue.Key >= DateTime.Now.Subtract(new TimeSpan(1, 0, 0)))
                        newList.Add(ovalue);
            }
            else if (OneHourValues.Any())
            {
                newList.AddRange(OneHourValues);
            }

            newList.Add(new KeyValuePair<DateTime, string>(DateTime.Now, value));
            OneHourValues = newList;
        }

        public List<KeyValuePair<DateTime, string>> OneHourValues
        {
            get
            {
                //manchmal getrennt
                var result = HistoryValuesByName("InP1h");
                // The getter tries InP1h first and falls back to OutP1h when that is empty,
                // independent of the "out" check the setter uses to pick the file.
                return result.Any() ? result : HistoryValuesByName("OutP1h");
            }
            set
            {
                var result = "";
                // Each pair is written as one line in the format HistoryValue parses; an empty
                // list writes an empty string.
                foreach (var onehourvalue in value)
                    result += onehourvalue.Key.ToString("dd.MM.yyyy HH:mm:ss") + ";" + onehourvalue.Value + Environment.NewLine;

                if (History.FindAttributes("*.txt").Any(o => o.ToLower().Contains("out")))
                {
                    History.WriteText("OutP1h", result);
                }
                else
                {
                    History.WriteText("InP1h", result);
                }
            }
        }

        public List<KeyValuePair<DateTime, string>> HistoryValuesByName(string fileName)
        {
            var result = new List<KeyValuePair<DateTime, string>>();
            // A missing or whitespace-only file gives an empty list. Lines are split on
            // Environment.NewLine used as a regex pattern, and blank lines such as a trailing
            // newline are skipped. A non-blank line without ';' makes HistoryValue throw.
            if (!string.IsNullOrWhiteSpace(History.ReadText(fileName)))
            {
                foreach (var historyValue in Regex.Split(History.ReadText(fileName), Environment.NewLine))
                    if (!string.IsNullOrWhiteSpace(historyValue)) result.Add(HistoryValue(historyValue));
                return result;
            }

            return result;
        }


        public List<KeyValuePair<DateTime, string>> EveryHistoryValue
        {
            get
            {
                var result = new List<KeyValuePair<DateTime, string>>();
                // Merges every .txt history file. A line is skipped when its timestamp already
                // appears in the result, so for equal timestamps the file enumerated first wins.
                foreach (var file in History.FindAttributes("*.txt"))
                {
                    if (!string.IsNullOrWhiteSpace(History.ReadText(file)))
                    {
                        foreach (var historyValue in Regex.Split(History.ReadText(file), Environment.NewLine))
                            if (!string.IsNullOrWhiteSpace(historyValue) && !result.Any(o => o.Key == HistoryValue(historyValue).Key))
                                result.Add(HistoryValue(historyValue));
                    }
                }
                return result;
            }
        }


        public List<KeyValuePair<string, string>> Values
        {
            get
            {
                var result = new List<KeyValuePair<string, string>>();
                // Pairs each value file name with its raw text, unparsed.
                foreach (var file in ValueFiles) result.Add(new KeyValuePair<string, string>(file, ValuesFolder.ReadText(file)));
                return result;
            }
        }

        public List<KeyValuePair<DateTime, string>> ValuesMin
        {
            get
            {
                var result = new List<KeyValuePair<DateTime, string>>();
                // The key is derived from the file name through GetEntryDateTime, so it moves with
                // the stored Now time instead of being read from the file.
                foreach (var file in ValueFiles)
                    if (file.EndsWith("Min"))
                        result.Add(new KeyValuePair<DateTime, string>(GetEntryDateTime(file), ValuesFolder.ReadText(file)));
                return result;
            }
        }

        public List<KeyValuePair<DateTime, string>> ValuesMax
        {
            get
            {
                var result = new List<KeyValuePair<DateTime, string>>();
                foreach (var file in ValueFiles)
                    if (file.EndsWith("Max")) result.Add(new KeyValuePair<DateTime, string>(GetEntryDateTime(file), ValuesFolder.ReadText(file)));
                return result;
            }
        }

        public List<KeyValuePair<DateTime, string>> ValuesAvr
        {
            get
            {
                var result = new List<KeyValuePair<DateTime, string>>();
                foreach (var file in ValueFiles)
                    if (file.EndsWith("Avr")) result.Add(new KeyValuePair<DateTime, string>(GetEntryDateTime(file), ValuesFolder.ReadText(file)));
                return result;
            }
        }

        public string ActValue
        {
            get => ReadText("ActValue");
            set => WriteText("ActValue", value);
        }

        public string DisplayColor
        {
            get => ReadText("DisplayColor");
            set => WriteText("DisplayColor", value);
        }

        public string DisplayText
        {
            get => ReadText("DisplayText");
            set => WriteText("DisplayText", value);
        }

        public string MaxValue
        {
            get => ReadText("MaxValue");
            set => WriteText("MaxValue", value);
        }

        public string MinValue
        {

            get => ReadText("MinValue");
            set => WriteText("MinValue", value);
        }

        public string Unit
        {
            get => ReadText("Unit");
            set => WriteText("Unit", value);
        }

        public KeyValuePair<DateTime, string> HistoryValue(string value)
        {
            // A history line is "dd.MM.yyyy HH:mm:ss;value", split at the first semicolon; the
            // value may contain further semicolons. The date is read in the format it is written in.
            var dateTime = DateTime.ParseExact(value.Substring(0, value.IndexOf(";", StringComparison.Ordinal)), "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture);
            var val = value.Substring(value.IndexOf(";", StringComparison.Ordinal) + 1);
            return new KeyValuePair<DateTime, string>(dateTime, val);
        }

        /// <summary>
        /// Gibt alle Avr Werte bis zur angegebenen Zeitfolge zurück
        /// </summary>
        /// <param name="timeSpan"></param>
        /// <returns></returns>
        public List<KeyValuePair<DateTime, string>> GetAvrValuesFromTimeSpan(TimeSpan timeSpan)
        {
            // Keeps the Avr entries whose derived time is at or after Now minus the span. Example
            // with a 2h span: an entry named for 1h (Now-1h) is kept, and one named for 3h
            // (Now-3h) is dropped.
            var timeStart = GetNowTime().Subtract(timeSpan);
            var result = new List<KeyValuePair<DateTime, string>>();
            foreach (var valuesAvr in ValuesAvr)
                if (DateTime.Compare(timeStart, valuesAvr.Key) <= 0)
                    result.Add(valuesAvr);

            return result;
        }


        /// <summary>
        /// Gibt alle Werte bis zur angegebenen Zeitfolge zurück
        /// </summary>
        /// <param name="timeSpan"></param>
        /// <returns></returns>
        public List<KeyValuePair<DateTime, List<string>>> GetValuesFromTimeSpan(TimeSpan timeSpan)
        {
            // Min entries form the timeline. For each one, the Min, Max and Avr values with the
            // exactly equal derived time are collected in that order. If a Max or Avr entry is
            // missing for that time, First in GetValueOfTime throws InvalidOperationException.
            var timeStart = GetNowTime().Subtract(timeSpan);
            var result = new List<KeyValuePair<DateTime, List<string>>>();
            foreach (var valuesMin in ValuesMin)
                if (DateTime.Compare(timeStart, valuesMin.Key) <= 0)
                {
                    var valueList = new List<string>();
                    valueList.Add(GetValueOfTime(valuesMin.Key, true));
                    valueList.Add(GetValueOfTime(valuesMin.Key, false, true));
                    valueList.Add(GetValueOfTime(valuesMin.Key, false, false, true));
                    result.Add(new KeyValuePair<DateTime, List<string>>(valuesMin.Key, valueList));
                }

            return result;
        }

        public string GetValueOfTime(DateTime timeSpan, bool min = false, bool max = false, bool avg = false)
        {
            // Only the first true flag is used, checked in the order min, max, avg; with none set
            // the result is "". Keys are compared for exact equality, and each call re-reads all
            // value files.
            if (min)
                return ValuesMin.First(o => o.Key == timeSpan).Value;
            else if (max)
                return ValuesMax.First(o => o.Key == timeSpan).Value;
            else if (avg)
                return ValuesAvr.First(o => o.Key == timeSpan).Value;
            else return "";
        }

        public DateTime GetNowTime()
        {
            try
            {
                // When no attribute matches, First throws; the catch then leads to DateTime.Now,
                // as does an entry that fails to parse.
                if (History.FindAttributes("*Now.txt").First() != null)
                {
                    var value = HistoryValue(GetSubNode("History").ReadText(History.FindAttributes("*Now.txt").First()));
                    return value.Key;
                }
            }
            catch (Exception)
            {
                // ignored
            }
            return DateTime.Now;
        }

        public DateTime GetEntryDateTime(string entry)
        {
            // Removing In/Out lets names such as "InNow" take the Now case; the regex below still
            // runs on the unmodified entry.
            var abc = entry.Replace("In", "").Replace("Out", "");
            if (abc.ToLower().Contains("now"))
            {
                return GetNowTime();
            }

            // Takes the first run of digits followed by one word character, and the letter picks
            // the unit: m for minutes, h for hours, t for days and j for years,
            // case-insensitively. Example: "InP15mMin" matches "15m", giving Now minus 15 minutes.
            // A name without digits makes int.Parse throw, and an unknown letter leaves a zero
            // span, giving Now.
            var match = Regex.Match(entry, @"\d+\w{1}");
            var fullMatch = match.Value;
            var number = int.Parse(Regex.Match(fullMatch, @"\d+").Value);
            var timeSpan = new TimeSpan();
            switch (Regex.Match(fullMatch, "[A-Za-z]").Value.ToLower())
            {
                case "m":
                    timeSpan = new TimeSpan(0, number, 0);
                    break;
                case "h":
                    timeSpan = new TimeSpan(number, 0, 0);
                    break;
                case "t":
                    timeSpan = new TimeSpan(number, 0, 0, 0);
                    break;
                case "j":
                    // Years use AddYears, so the calendar decides their length instead of a fixed
                    // day count.
                    var date = GetNowTime().AddYears(-number);
                    return date;
            }

            var value = GetNowTime().Subtract(timeSpan);

            return value;
        }

        public HBMeterTrigger CreateNewMeterTrigger(string name)
        {
            // The Triggers node is created on demand. A duplicate name, compared case-sensitively
            // here, returns null. The new trigger's Description is set to its name, and its Rule
            // and Prg to empty strings.
            if (!TriggersExists()) CreateSubNode("Triggers", true);
            if (TriggerNode.SubNodes.Any(o => o.EntryName == name)) return null;

            return new HBMeterTrigger(TriggerNode.CreateSubNode(name, false))
            {
                Description = name,
                Rule = string.Empty,
                Prg = string.Empty
            };
        }

        public bool TriggersExists()
        {
            return GetSubNode("Triggers").Exists();
        }

        public HBMeterTrigger FindTriggerByName(string name)
        {
            var nodes = TriggerNode.SubNodes;
            // Matches names with current-culture case-insensitive comparison and returns null when
            // none match; if several differ only in case, the first one is used.
            if (!nodes.Any(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase))) return null;
            return new HBMeterTrigger(nodes.First(o => o.EntryName.Equals(name, StringComparison.CurrentCultureIgnoreCase)));
        }

        public bool DeleteTriggerByName(string name)
        {
            // Returns true only when both the Triggers node and the named subnode exist and Delete
            // has been called; otherwise it returns false and nothing is changed.
            if (TriggersExists())
                if (TriggerNode.GetSubNode(name).Exists())
                {
                    TriggerNode.GetSubNode(name).Delete();
                    return true;
                }

            return false;
        }
    }
}
