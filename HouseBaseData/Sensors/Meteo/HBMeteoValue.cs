/*
 * Reads a meteo sensor's stored values from text entries and pairs each with its entry name or
 * with the time it refers to. ValueType picks a name prefix from the parent node's meteo type.
 * ValueFiles lists the text entries that carry that prefix, and the Values properties read each
 * entry's text. The Min, Max and Avr lists keep entries by name suffix and turn each name into a
 * time through GetEntryDateTime, which subtracts the age written in the name from the current
 * time.
 */
using HouseBaseData;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace HouseBaseData.Sensors.Meteo
{
    public class HBMeteoValue : HBNode
    {
        public HBMeteoValue(string houseBasePath) : base(houseBasePath) { }
        public HBMeteoValue(HBNode node) : base(node) { }

        public string ValueType
        {
            get
            {
                // Every read of this property creates an HBMeteo from the parent node's path.
                var dataType = new HBMeteo(this.ParentNode.HouseBasePath).ValueType;
                // For H and Rain, "Value" is used as prefix when no matching Now file exists; an
                // empty type also falls back to "Value".
                var valueType = ((dataType.Equals("H", StringComparison.CurrentCultureIgnoreCase) && !ExistsText(dataType + "Now")) || (dataType.Equals("Rain", StringComparison.CurrentCultureIgnoreCase) && !ExistsText(dataType + "Now")) || (string.IsNullOrWhiteSpace(dataType))) ? "Value" : dataType;
                return valueType;
            }
        }
        private List<string> ValueFiles
        {
            get
            {
                var files = new List<string>();
                // Any exception while listing entries gives an empty list, so Values, ValuesMin,
                // ValuesMax and ValuesAvr then return empty lists instead of throwing.
                try
                {
                    string prefix = this.ValueType;
                    // Entries ending in "count" are left out of the value list.
                    files = FindAttributes("*.txt", true).Where((string o) => o.StartsWith(prefix, StringComparison.InvariantCultureIgnoreCase) && !o.ToLower().EndsWith("count")).ToList();
                }
                catch (Exception)
                {
                    files = new List<string>();
                }
                return files;
            }
        }
        public List<KeyValuePair<string, string>> Values
        {
            get
            {
                var list = new List<KeyValuePair<string, string>>();
                foreach (var valueFile in ValueFiles)
                {
                    // Each pair holds the entry name and its text, with an empty string passed to
                    // ReadText as the default.
                    list.Add(new KeyValuePair<string, string>(valueFile, ReadText(valueFile, "")));
                }
                return list;
            }
        }
        public List<KeyValuePair<DateTime, string>> ValuesMin
        {
            get
            {
                var list = new List<KeyValuePair<DateTime, string>>();
                foreach (var valueFile in ValueFiles)
                {
                    // This prefix and suffix test is case-sensitive, while ValueFiles matches the
                    // prefix ignoring case, so an entry ending in "min" is left out here.
                    if (valueFile.StartsWith(ValueType) && valueFile.EndsWith("Min")) list.Add(new KeyValuePair<DateTime, string>(GetEntryDateTime(valueFile), ReadText(valueFile, "")));
                }
                return list;
            }
        }
        public List<KeyValuePair<DateTime, string>> ValuesMax
        {
            get
            {
                var list = new List<KeyValuePair<DateTime, string>>();
                foreach (var valueFile in ValueFiles)
                {
                    if (valueFile.StartsWith(ValueType) && valueFile.EndsWith("Max")) list.Add(new KeyValuePair<DateTime, string>(GetEntryDateTime(valueFile), ReadText(valueFile, "")));
                }
                return list;
            }
        }
        public List<KeyValuePair<DateTime, string>> ValuesAvr
        {
            get
            {
                var list = new List<KeyValuePair<DateTime, string>>();
                foreach (var valueFile in ValueFiles)
                {
                    if (valueFile.StartsWith(ValueType) && valueFile.EndsWith("Avr")) list.Add(new KeyValuePair<DateTime, string>(GetEntryDateTime(valueFile), ReadText(valueFile, "")));
                }
                return list;
            }
        }
        public DateTime GetEntryDateTime(string entry)
        {
            // A name containing "now" in any letter case maps to the current time, and no age is
            // parsed from it.
            if (entry.ToLower().Contains("now")) return DateTime.Now;

            // The entry name holds an age such as "15m" or "3h"; digits followed by one letter
            // give the amount and unit.
            string prefix = Regex.Match(entry, @"\d+\w{1}").Value;
            // Example: "Value15mMin" gives the prefix "15m" and an amount of 15. A name with no
            // digits gives an empty match, and int.Parse then throws.
            var diff = int.Parse(Regex.Match(prefix, @"\d+").Value);
            var now = DateTime.Now;
            TimeSpan timeDiff = new TimeSpan(0, 0, 0, 0);
            // The first letter of the prefix is taken as the unit, so "15m" gives "m".
            var ch = Regex.Match(prefix, @"[A-Za-z]").Value.ToLower();
            // m means minutes, h hours, t days and j years; any other letter gives no shift, so
            // the result is now.
            switch (ch)
            {
                case "m":
                    timeDiff = new TimeSpan(0, diff, 0);
                    break;
                case "h":
                    timeDiff = new TimeSpan(diff, 0, 0);
                    break;
                case "t":
                    timeDiff = new TimeSpan(diff, 0, 0, 0);
                    break;
                case "j":
                    // Years are computed from the calendar, so leap years give 366 days.
                    timeDiff = (now.AddYears(diff) - now);
                    break;
            }
            // The age is subtracted from now, so "3t" read at noon on a Friday gives noon on the
            // Tuesday before.
            var date = now.Subtract(timeDiff);
            return date;
        }
    }
}
