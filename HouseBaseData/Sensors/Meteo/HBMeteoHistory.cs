/*
 * Reads the history of a meteo sensor from text entries in its node, where each line holds a date
 * in dd.MM.yyyy HH:mm:ss form, a semicolon and one or more values. GetFileNowBasedOnHourDifference
 * maps a requested span to an entry name built from the parent sensor's ValueType and a period
 * suffix such as Now, 4h, 2T or 1J. GetHistoryValueOfTime and GetMinMaxAvgHistoryValuesOfTime
 * widen the span until such an entry exists, up to a cap. The chosen entry is split into lines,
 * and each line is parsed by MultiHistoryValue. GetNowTime and GetEntryDateTime give the newest
 * recorded time and a start time relative to it.
 */
namespace HouseBaseData.Sensors.Meteo
{
    using HouseBaseData.App_GlobalResources;
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Text.RegularExpressions;

    public class HBMeteoHistory : HBNode
    {
        /// <summary>
        /// The date of a history line ("dd.MM.yyyy HH:mm:ss;value"), read in the format it is written
        /// in; a date in another form is read as the invariant culture reads it.
        /// </summary>
        private static DateTime ParseDate(string text)
        {
            DateTime date;
            // A text matching neither form makes DateTime.Parse throw; HistoryValue,
            // MultiHistoryValue and GetNowTime catch that.
            return DateTime.TryParseExact(text, "dd.MM.yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, out date)
                ? date
                : DateTime.Parse(text, System.Globalization.CultureInfo.InvariantCulture);
        }

        #region Constructor

        // Allow creating instance from path
        public HBMeteoHistory(string houseBasePath) : base(houseBasePath) { }

        // Allow creating based on an existing one
        public HBMeteoHistory(HBNode node) : base(node) { }

        #endregion Constructor

        #region Properties

        public string ValueType
        {
            get
            {
                // The value type belongs to the meteo sensor that owns this history node, so it is
                // read from the parent node opened as HBMeteo.
                return new HBMeteo(ParentNode.HouseBasePath).ValueType;
            }
        }

        #endregion Properties

        #region Funtions

        public DateTime GetEntryDateTime(String entry)
        {
            // Any entry containing "now", in any letter case, means the newest recorded time
            // rather than a span.
            if (entry.ToLower().Contains("now"))
            {
                return GetNowTime();
            }
            else
            {
                // The first run of digits followed by one word character gives the span, e.g. "7T"
                // means 7 days before GetNowTime. m is minutes, h hours, t days and j years. An
                // unknown letter leaves the span zero, so the now time itself is returned, and an
                // entry without digits makes int.Parse throw.
                String timeValue = Regex.Match(entry, @"\d+\w{1}").Value;
                int duration = int.Parse(Regex.Match(timeValue, @"\d+").Value);
                TimeSpan ts = new TimeSpan();
                switch (Regex.Match(timeValue, @"[A-Za-z]").Value.ToLower())
                {
                    case "m":// die letzten x Minuten
                        ts = new TimeSpan(0, duration, 0);
                        break;

                    case "h":// die letzten x Stunden
                        ts = new TimeSpan(duration, 0, 0);
                        break;

                    case "t":// die letzten x Tage
                        ts = new TimeSpan(duration, 0, 0, 0);
                        break;

                    case "j":
                        // TimeSpan has no year unit, so years are subtracted with AddYears from
                        // the same now time.
                        return GetNowTime().AddYears(-duration);

                    default:
                        break;
                }
                DateTime startDate = GetNowTime().Subtract(ts);
                return startDate;
            }
        }

        public DateTime GetNowTime()
        {
            try
            {
                // The first string FindAttributes returns for *Now.txt is expected to begin with a
                // date followed by ';'. If there is none, First throws; that, a missing ';' or an
                // unreadable date all end in the catch and fall back to DateTime.Now.
                if (FindAttributes("*Now.txt", true).First() != null)
                {
                    string dateNow = (FindAttributes("*Now.txt", true).First());
                    dateNow = dateNow.Substring(0, dateNow.IndexOf(';'));
                    var nowDate = ParseDate(dateNow);
                    return nowDate;
                }
            }
            catch (Exception)
            {
            }
            //In den Textdateien wurde kein Nowwert(jüngstem Wert) ermittelt
            return DateTime.Now;
        }

        public List<KeyValuePair<DateTime, double>> GetHistoryValueOfTime(TimeSpan time, bool FromNow = false)
        {
            // Hours are truncated, so 90 minutes starts at difference 1. While no entry exists,
            // the difference grows by one hour below 24 and by 24 hours from there. Example: 5
            // (8h) → 6, 7, 8 → 9 (12h) … 24 → 48 (2T) → 72 (3T). Past 2160 the loop stops and the
            // 1J name is used whether it exists or not.
            var difference = (int)time.TotalHours;
            var fileName = GetFileNowBasedOnHourDifference(difference);
            while (!ExistsText(fileName))
            {
                if (difference < 24) difference++;
                else difference += 24;
                fileName = GetFileNowBasedOnHourDifference(difference);
                if (difference > 2160) //90 Tage
                {
                    break;
                }
            }
            return HistoryValuesByName(fileName);
        }

        public List<KeyValuePair<DateTime, List<double>>> GetMinMaxAvgHistoryValuesOfTime(TimeSpan time, bool FromNow = false)
        {
            // This uses the same search as GetHistoryValueOfTime but keeps every value on a line,
            // for entries holding several values per line.
            var difference = (int)time.TotalHours;
            var fileName = GetFileNowBasedOnHourDifference(difference);
            while (!ExistsText(fileName))
            {
                if (difference < 24) difference++;
                else difference += 24;
                fileName = GetFileNowBasedOnHourDifference(difference);
                if (difference > 2160) //90 Tage
                {
                    break;
                }
            }
            return HistoryMultiValuesByName(fileName);
        }

        // ließt die Datei mit dem entspechenden Dateinamen zeilenweise aus und liefert eine Liste aller Datum/Wert- Paare
        public List<KeyValuePair<DateTime, double>> HistoryValuesByName(String fileName)
        {
            // A missing or blank entry gives an empty list. Lines are split on
            // Environment.NewLine, so text written with a different line ending stays one line.
            // Each line keeps only its first parsed value, and lines with none are dropped.
            if ( !string.IsNullOrWhiteSpace( ReadText( fileName ) ) )
            {
                var values = new List<KeyValuePair<DateTime, double>>();
                foreach ( var line in ReadText( fileName ).Split( new[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries ) )
                {
                    if ( string.IsNullOrWhiteSpace( line ) ) continue;// kann am Ende leer sein
                    KeyValuePair<DateTime, List<double>> currentValues = MultiHistoryValue( line );
                    if (currentValues.Value.Any())
                        values.Add( new KeyValuePair<DateTime, double>( currentValues.Key, currentValues.Value[ 0 ] ) );
                }
                return values;
            }
            else
                return new List<KeyValuePair<DateTime, double>>();
        }

        public List<KeyValuePair<DateTime, List<double>>> HistoryMultiValuesByName(String fileName)
        {
            if ( !String.IsNullOrWhiteSpace( ReadText( fileName ) ) )
            {
                var values = new List<KeyValuePair<DateTime, List<double>>>();
                foreach ( var line in ReadText( fileName ).Split( new[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries ) )
                {
                    if ( string.IsNullOrWhiteSpace( line ) ) continue;// kann am Ende leer sein
                    KeyValuePair<DateTime, List<double>> currentValues = MultiHistoryValue( line );
                    // Lines that fail to parse come back with an empty list and are skipped, so
                    // the result holds only lines with at least one value.
                    if (currentValues.Value.Any())
                        values.Add( currentValues );
                }
                return values;
            }
            else
                return new List<KeyValuePair<DateTime, List<double>>>();
        }

        // liefert das Datum/Wert-Paar basierend auf einem String
        public KeyValuePair<DateTime, double> HistoryValue(String value)
        {
            // Without a ';', the pair (default DateTime, Double.MinValue) marks an unusable line,
            // and the same pair is returned when the date cannot be parsed. A value that is not a
            // number becomes 0 instead. A decimal comma is accepted, so "12,5" reads as 12.5.
            if (string.IsNullOrWhiteSpace(value)  || !value.Contains(';'))
                return new KeyValuePair<DateTime, double>( default( DateTime ), Double.MinValue );

            try
            {
                var date = ParseDate(value.Substring(0, value.IndexOf(";")));
                var stringValue = value.Substring(value.IndexOf(";") + 1);
                double currentValue;
                if (!Double.TryParse(stringValue.Replace(",", "."), System.Globalization.NumberStyles.Any, System.Globalization.NumberFormatInfo.InvariantInfo, out currentValue))
                {
                    currentValue = 0;
                }
                return new KeyValuePair<DateTime, double>(date, currentValue);
            }
            catch (Exception)
            {
                return new KeyValuePair<DateTime, double>(default(DateTime), Double.MinValue);
            }
        }

        // liefert das Datum/Wert-Paar basierend auf einem String
        public KeyValuePair<DateTime, List<double>> MultiHistoryValue( String value )
        {
            if ( String.IsNullOrWhiteSpace( value ) || !value.Contains( ';' ) )
                return new KeyValuePair<DateTime, List<double>>( default( DateTime ), new List<double>() );

            try
            {
                DateTime date = ParseDate( value.Substring( 0, value.IndexOf( ";" ) ) );
                string stringValue = value.Substring( value.IndexOf( ";" ) + 1 );
                var currentValues = new List<double>();
                // Every part after the first ';' is parsed separately, and unparseable parts are
                // skipped: a value part "1,5;2;x" gives 1.5 and 2. The list can be empty, which
                // the callers treat as no data.
                foreach ( string currentString in stringValue.Split(';') )
                {
                    double currentDouble;
                    if ( Double.TryParse( currentString.Replace( ",", "." ), System.Globalization.NumberStyles.Any, System.Globalization.NumberFormatInfo.InvariantInfo, out currentDouble ) )
                        currentValues.Add( currentDouble );
                }
                return new KeyValuePair<DateTime, List<double>>( date, currentValues );
            }
            catch ( Exception )
            {
                return new KeyValuePair<DateTime, List<double>>( default( DateTime ), new List<double>() );
            }
        }

        // liefert die Textdatei des angegebenen
        private String GetFileNowBasedOnHourDifference(int hourDifference)
        {
            // Entry names are a prefix followed by a period suffix. For H and Rain the ValueType
            // is used as prefix only when its Now file exists; otherwise, or when ValueType is
            // blank, the prefix is Value. Example: ValueType H with HNow.txt present and a 6-hour
            // difference gives "H8h"; without HNow.txt it gives "Value8h".
            var prefix = ValueType;
            
            //bei H ist die erste Datei (aktuell) immer  HNow
            //bei R (Rain)entsprechend RNow.txt
            var postfix = prefix.Equals("H", StringComparison.CurrentCultureIgnoreCase) && !ExistsFile(prefix + "Now", ".txt") ||
                          prefix.Equals("Rain", StringComparison.CurrentCultureIgnoreCase) && !ExistsFile(prefix + "Now", ".txt") ||
                          string.IsNullOrWhiteSpace(prefix)
                ? "Value"
                : prefix;
            // Each difference is rounded up to the next kept period: 3 and 4 hours share 4h, and
            // 13 to 24 share 24h. Past 24 hours the limits 48, 72, 96, 168, 720 and 2160 select
            // 2T, 3T, 4T, 7T, 30T and 90T, and anything longer gets 1J. A negative difference also
            // lands in the default branch and gets 2T.
            switch (hourDifference)
            {
                case 0:
                    postfix += "Now";
                    break;

                case 1:
                    postfix += "1h";
                    break;

                case 2:
                    postfix += "2h";
                    break;

                case 3:
                case 4:
                    postfix += "4h";
                    break;

                case 5:
                case 6:
                case 7:
                case 8:
                    postfix += "8h";
                    break;

                case 9:
                case 10:
                case 11:
                case 12:
                    postfix += "12h";
                    break;

                case 13:
                case 14:
                case 15:
                case 16:
                case 17:
                case 18:
                case 19:
                case 20:
                case 21:
                case 22:
                case 23:
                case 24:
                    postfix += "24h";
                    break;

                default:
                    if (hourDifference <= 48)
                    {
                        postfix += "2T";
                    }
                    else if (hourDifference <= 72)
                    {
                        postfix += "3T";
                    }
                    else if (hourDifference <= 96)
                    {
                        postfix += "4T";
                    }
                    else if (hourDifference <= 168)//eine ganze Woche
                    {
                        postfix += "7T";
                    }
                    else if (hourDifference <= 720)//ein ganzer Monat
                    {
                        postfix += "30T";
                    }
                    else if (hourDifference <= 2160)//drei ganze Monate
                    {
                        postfix += "90T";
                    }
                    else
                        postfix += "1J";
                    break;
            }

            // The result carries no .txt extension; it is the entry name that ExistsText and
            // ReadText take.
            return postfix;
        }

        #endregion Funtions
    }
}
