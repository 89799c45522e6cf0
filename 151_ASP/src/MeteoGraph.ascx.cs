/*
 * Renders a meteo sensor's history as a chart inside a web user control and builds the text series
 * the chart consumes. Assigning Meteo stores the sensor, rebuilds the time-span slider, shows the
 * selector and draws the line from GetData, which routes by HistoryVersion. Below version 10,
 * GetDataLegacy reads min/avg/max buckets and thins them, or hands three-series data to
 * FilterAndReduce and GenerateChartsData. Otherwise GetDataAvro converts a JSON series. Each
 * series is one string of entries separated by ';' in the form "time&label|value", or the literal
 * "error" when there is nothing to draw.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using HouseBaseData;
using System.Globalization;
using HouseBaseData.Sensors;
using System.Text.RegularExpressions;
using Newtonsoft.Json;
using HouseBaseData.Sensors.Meteo;

public partial class Panels_Computer_Assistants_SetMeteo_MeteoGraph : System.Web.UI.UserControl
{
    /// <summary>
    /// One legacy history bucket holding the average, minimum and maximum for a timestamp;
    /// GetDataLegacy fills it from value indexes 0, 1 and 2 in that order.
    /// </summary>
    public class HistoryData
    {
        public DateTime Date { get; set; }

        public double ValueAvg { get; set; }

        public double ValueMin { get; set; }

        public double ValueMax { get; set; }
    }

    /// <summary>
    /// Backing store for Meteo; GenerateAnimatedList reads Meteo, so the setter must assign this
    /// before rebuilding the slider.
    /// </summary>
    private HBMeteo _meteo { get; set; }

    public HBMeteo Meteo
    {
        get { return _meteo; }
        // Order matters: _meteo is set before GenerateAnimatedList so the slider matches the
        // sensor's history version, and ShowTimeSpanSelecter runs after it because
        // GenerateAnimatedList hides the selector first. A null value throws at EntryName. GetData
        // gets an empty span, so the first draw uses the defaults: one hour for legacy history,
        // TwoHours for Avro.
        set
        {
            _meteo = value;
            HiddenMeteo.Value = value.EntryName;
            GenerateAnimatedList();
            Graph.ShowTimeSpanSelecter();
            // With auto min/max the chart gets empty bounds; otherwise MinValue and MaxValue are
            // passed as invariant-culture strings so the decimal separator does not depend on the
            // request culture.
            bool graphWithAutoSetedValues = value.UseAutoMinMax;
            Graph.DrawLine(GetData(value, string.Empty), value.Unit, graphWithAutoSetedValues ? "" : value.MinValue.ToString(CultureInfo.InvariantCulture), graphWithAutoSetedValues ? "" : value.MaxValue.ToString(CultureInfo.InvariantCulture));
        }
    }

    /// <summary>
    /// Called by GenerateAnimatedList on every rebuild; only the Meteo setter shows the selector
    /// again.
    /// </summary>
    public void HideTimeSlecter()
    {
        Graph.HideTimeSpanSelector();
    }

    /// <summary>
    /// At init Meteo is usually still null, which selects the Avro button set; the Meteo setter
    /// rebuilds the list once a sensor is known.
    /// </summary>
    protected void Page_Init(object sender, EventArgs e)
    {
        GenerateAnimatedList();
    }

    public void UpdateSize()
    {
        Graph.UpdateSize();
    }

    protected void Page_Load(object sender, EventArgs e)
    {
        // The double quotes inside the string are part of the value handed to Graph.
        Graph.SetRequestUrl("\"/Visi2/Panels/Computer/Assistants/SetMeteo/MeteoWebService.aspx/GetDataForDuration\"");
        Graph.DoPostback = false;
    }

    /// <summary>
    /// timeSpanString is a slider ControlID: for legacy history a code such as "2h", "30t" or "1J"
    /// parsed by GetTimeSpanFromValue; for Avro history a DataTimeSpan enum name.
    /// </summary>
    public static string GetData(HBMeteo meteo, string timeSpanString)
    {
        if (meteo.HistoryVersion < 10)
        {
            var timeSpan = GetTimeSpanFromValue(timeSpanString);

            return GetDataLegacy(meteo, timeSpan);
        }

        return GetDataAvro(meteo, timeSpanString);
    }

    /// <summary>
    /// Any string Enum.TryParse rejects, such as an empty string or a legacy code like "2h", falls
    /// back to TwoHours.
    /// </summary>
    public static string GetDataAvro(HBMeteo meteo, string timeSpanString)
    {
        string ValueFormat = meteo.ValueFormat;
        HBMeteoHistoryAvro.DataTimeSpan timeSpan;
        if (Enum.TryParse(timeSpanString, out timeSpan) == false)
        {
            timeSpan = HBMeteoHistoryAvro.DataTimeSpan.TwoHours;
        }

        // The series ends at the current local time and uses the "avg" aggregation; each element
        // is expected to be a pair of strings [epoch milliseconds, value].
        string jsonData = meteo.HistoryDataAvro.GetTimeSeriesJson(
            DateTime.Now,
            "avg",
            timeSpan);

        // Index 0 of each inner list is the timestamp and index 1 the value, as read below.
        List<List<string>> data = JsonConvert.DeserializeObject<List<List<string>>>(jsonData);

        StringBuilder sb = new StringBuilder();

        // Null or empty JSON gives "error", the same marker the legacy path uses.
        if (data == null || data.Count == 0)
        {
            return "error";
        }

        // The first sample is always written, even when its value does not parse (it becomes 0),
        // and it is the only entry carrying DisplayName as the series label. Values are parsed and
        // formatted with the current culture.
        var fistSample = data.First();

        if (float.TryParse(fistSample[1], out float fistValue) == false)
        {
            fistValue = 0;
        }

        // The epoch milliseconds are parsed as double before the cast to long, so the timestamp
        // keeps millisecond precision.
        sb.Append(
            string.Format(
                "{0}&{1}|{2};",
                new DateTime(1970, 1, 1).Add(TimeSpan.FromMilliseconds((long)double.Parse(fistSample[0]))).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.CurrentUICulture),
                meteo.DisplayName,
                fistValue.ToString(ValueFormat, NumberFormatInfo.CurrentInfo)));

        // Later samples whose value does not parse are dropped instead of being zeroed, and they
        // leave the label empty.
        foreach (List<string> sample in data.Skip(1))
        {
            if (float.TryParse(sample[1], out float sampleValue) == true)
            {
                sb.Append(
                    string.Format(
                        "{0}&{1}|{2};",
                        new DateTime(1970, 1, 1).Add(TimeSpan.FromMilliseconds((long)double.Parse(sample[0]))).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.CurrentUICulture),
                        string.Empty,
                        sampleValue.ToString(ValueFormat, NumberFormatInfo.CurrentInfo)));
            }
        }

        // Drops the separator after the last entry, e.g. "t1&Name|1.5;t2&|1.6;" becomes
        // "t1&Name|1.5;t2&|1.6".
        return sb.ToString().TrimEnd(';');
    }

    /// <summary>
    /// DisplayData picks which bucket value to plot (0 avg, 1 min, 2 max), and 3 asks for all three
    /// series. FilterData (0 to 3) sets how aggressively near-flat samples are dropped.
    /// </summary>
    public static string GetDataLegacy(HBMeteo meteo, TimeSpan timeSpan)
    {
        if (!meteo.HistoryDataExists()) { return "error"; }

        int sampleCount = 0; // counting the real samples for writing into charts text
        StringBuilder sb = new StringBuilder();
        string name = meteo.DisplayName; // required for chart text

        // double.MinValue is a sentinel for "no previous sample"; the first loop below seeds min
        // and max instead of recording a change while it is still set.
        double lastValue = double.MinValue; // required for filtering
        double max = 0; // for auto scale
        double min = 0; // for auto scale
        double maxChange = 0; // for auto scale
        double minChange = 0; // for auto scale
        string ValueFormat = meteo.ValueFormat;

        int dataToDisplay = 0;
        dataToDisplay = meteo.DisplayData;

        List<double> deltalist = new List<double>();

        // Sorted ascending by time so that Last() below is the newest bucket.
        var dataList = meteo.HistoryData().GetMinMaxAvgHistoryValuesOfTime(timeSpan, false).OrderBy(o => o.Key.Ticks).ToList();

        List<HistoryData> ValueList = new List<HistoryData>();

        DateTime latestDateTime;

        if (dataList.Any())
        {
            // The window is anchored to the newest stored sample, not to the current time, so old
            // history still yields a full span.
            latestDateTime = dataList.Last().Key;
        }
        else
        {
            return "error";
        }

        // only dataList inside timespan
        dataList = dataList.Where(o => ((latestDateTime - o.Key).TotalHours <= timeSpan.TotalHours)).ToList();
        if (!dataList.Any())
        {
            return "error";
        }

        // Three-series output bypasses the single-series thinning below and returns whatever
        // GenerateChartsData produces.
        if (dataList.First().Value.Count > 1 && dataToDisplay == 3)
        {
            foreach (var ValuesTime in dataList)
            {
                HistoryData data = new HistoryData();
                data.ValueAvg = ValuesTime.Value[0];
                data.ValueMin = ValuesTime.Value[1];
                data.ValueMax = ValuesTime.Value[2];
                data.Date = ValuesTime.Key;
                ValueList.Add(data);
            }

            ValueList = FilterAndReduce(ValueList, meteo.FilterData);
            return GenerateChartsData(ValueList, meteo.DisplayName);
        }

        // Buckets with a single value only have index 0, so any other DisplayData would index out
        // of range.
        if (dataList.First().Value.Count == 1)
        {
            dataToDisplay = 0;
        }

        // Collects the absolute change between consecutive values; the first sample only seeds
        // lastValue, min and max, so n samples give n-1 changes.
        foreach (var ValuesTime in dataList)
        {
            double value = 0;
            value = ValuesTime.Value[dataToDisplay];
            // speichern der max/min aenderung fuer autoscale
            if (Math.Abs(lastValue - double.MinValue) > 0.02)
            {
                double thischange = Math.Abs(lastValue - value);
                deltalist.Add(thischange);
                lastValue = value;
                // speichern der min/max bzw änderungswerte
                if (value > max) max = value;
                if (value < min) min = value;
                if (thischange > maxChange) maxChange = thischange;
                if (thischange < minChange) minChange = thischange;
            }
            else
            {
                lastValue = value;
                min = value;
                max = value;
            }
        }

        // calc average change
        // da beide minimas beim berechnen, der max,min werte eingeurechnet werden, ist der minststand 0 und nicht wie von der api gedacht maxClange-minChange
        double sum = deltalist.Sum();
        // With a single sample deltalist is empty and this is 0/0 = NaN; NaN fails every
        // comparison below, so no sample is suppressed.
        double avgChange = sum / deltalist.Count;
        double maxMinDifference = maxChange - minChange;

        // amout per filter
        float FilterAmmount = 0;
        float FilterMultiplikator = 0;

        // FilterData sets a lower and an upper fraction of maxMinDifference that avgChange is
        // clamped to; any value outside 1 to 3 behaves like 0.
        switch (meteo.FilterData)
        {
            case 0:
                FilterAmmount = 0f;
                FilterMultiplikator = 0f;
                break;
            case 1:
                FilterAmmount = 0.02f;
                FilterMultiplikator = 0.04f;
                break;
            case 2:
                FilterAmmount = 0.05f;
                FilterMultiplikator = 0.08f;
                break;
            case 3:
                FilterAmmount = 0.10f;
                FilterMultiplikator = 0.20f;
                break;
            default:
                break;
        }

        // Example: maxMinDifference 2.0, avgChange 0.05, FilterData 2: ratio 0.025 < 0.05, so
        // avgChange becomes 0.1; 0.1/2.0 = 0.05 is not above 0.08, so it stays 0.1. With
        // FilterData 0 the threshold ends at 0 and every sample is written.
        if (avgChange / maxMinDifference < FilterAmmount)
        {
            avgChange = maxMinDifference * FilterAmmount;
        }

        if (avgChange / maxMinDifference > FilterMultiplikator)
        {
            avgChange = maxMinDifference * FilterMultiplikator;
        }

        // Forces a point at least every twelfth of the span even on flat data, e.g. a 24-hour span
        // writes at least every 2 hours.
        double decreasingChangeDistance = timeSpan.TotalHours / 12;
        // The sentinel makes the first difference huge, so index 0 passes the threshold check.
        double lastWriting = double.MinValue;
        DateTime lastTime = DateTime.Now;
        int dataCount = dataList.Count;
        string lastDate = "";

        // foreach peak save time and value in sb (x|y,x|y,x|y)
        for (int index = 0; index < dataCount; index++)
        {
            var GraphValue = new KeyValuePair<DateTime, double>(dataList[index].Key, dataList[index].Value[dataToDisplay]);
            double value = GraphValue.Value;
            // wenn high, low oder letzter eintrag dann schreib wert in stringbuilder
            double difference = Math.Abs(lastWriting - value);
            double hours = (GraphValue.Key - lastTime).TotalMinutes / 60d;
            // A sample is skipped only if it is close to the last written value, less than
            // decreasingChangeDistance after it, not the final sample, and the next sample is also
            // close. A sample just before a jump is kept, and the final sample is always written.
            if (difference < Math.Abs(avgChange) && hours < decreasingChangeDistance && index != dataCount - 1)
            {
                if (dataList.Count <= index + 1)
                {
                    continue;
                }

                double value2 = dataList[index + 1].Value[dataToDisplay];
                difference = Math.Abs(lastWriting - value2);
                if (difference < Math.Abs(avgChange)) continue;
            }
            var GraphValueValue = GraphValue.Value;

            // The first entry carries the full date and the series name; later entries leave the
            // label empty. Values use the invariant format here, unlike the Avro path.
            if (index == 0)
            {
                sb.Append(
                    GraphValue.Key.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.CurrentUICulture) +
                    "&" + name + "|" + GraphValueValue.ToString(ValueFormat, NumberFormatInfo.InvariantInfo) + ";");

                lastDate = GraphValue.Key.ToString("yyyy-MM-dd", CultureInfo.CurrentUICulture);
            }
            else
            {
                // A full date is written only when the calendar day differs from the last written
                // entry; entries on the same day carry just the time.
                if (!lastDate.Equals(GraphValue.Key.ToString("yyyy-MM-dd", CultureInfo.CurrentUICulture)))
                {
                    sb.Append(
                        GraphValue.Key.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.CurrentUICulture) +
                        "&|" + GraphValueValue.ToString(ValueFormat, NumberFormatInfo.InvariantInfo) + ";");

                    lastDate = GraphValue.Key.ToString("yyyy-MM-dd", CultureInfo.CurrentUICulture);
                }
                else
                {
                    sb.Append(
                        GraphValue.Key.ToString("HH:mm:ss", CultureInfo.CurrentUICulture) +
                        "&|" + GraphValueValue.ToString(ValueFormat, NumberFormatInfo.InvariantInfo) + ";");
                }
            }


            sampleCount++;
            lastTime = GraphValue.Key;
            lastWriting = GraphValue.Value;
        }

        // The final sample is always appended, so the builder is not empty here; this cuts its
        // trailing ';'.
        string stringToReturn = sb.ToString(0, sb.Length - 1);

        if (stringToReturn.EndsWith(";"))
        {
            stringToReturn = stringToReturn.Substring(0, stringToReturn.Length - 1);
        }

        // Output of three characters or fewer is reported as "error".
        if (stringToReturn.Length > 3)
        {
            return stringToReturn;
        }
        return "error";
    }

    /// <summary>
    /// The first digit run gives the count and the first letter the unit: m minutes, h hours, t
    /// days, j 365-day years, case-insensitive. E.g. "30t" gives 30 days and "1J" gives 365 days.
    /// An empty value, an unknown letter or no letter gives one hour. A value with no digits makes
    /// int.Parse throw.
    /// </summary>
    public static TimeSpan GetTimeSpanFromValue(string value)
    {
        if (string.IsNullOrWhiteSpace(value)) { return new TimeSpan(1, 0, 0); }

        int number = int.Parse(Regex.Match(value, @"\d+").Value);
        switch (Regex.Match(value, @"[A-Za-z]").Value.ToLower())
        {
            case "m":
                return new TimeSpan(0, number, 0);
            case "h":
                return new TimeSpan(number, 0, 0);
            case "t":
                return new TimeSpan(number, 0, 0, 0);
            case "j":
                return new TimeSpan(number * 365, 0, 0, 0);
        }
        return new TimeSpan(1, 0, 0);
    }

    /// <summary>
    /// The ControlIDs built here are the strings later passed to GetData: legacy codes for
    /// GetTimeSpanFromValue, or DataTimeSpan names for Enum.TryParse.
    /// </summary>
    private void GenerateAnimatedList()
    {
        HideTimeSlecter();
        List<UserControls_AnimatedListElements.ControlELement> listbuttons = new List<UserControls_AnimatedListElements.ControlELement>();

        // A null Meteo takes the else branch and gets the Avro button set.
        if (Meteo != null && Meteo.HistoryVersion < 10)
        {
            // "0h" gives a zero span, which keeps only samples stamped with the newest time.
            UserControls_AnimatedListElements.ControlELement zeroHours = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_NOW, ControlID = "0h", Width = "120" };
            listbuttons.Add(zeroHours);
            UserControls_AnimatedListElements.ControlELement oneHour = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_HOUR_ONE, ControlID = "1h", Width = "120" };
            listbuttons.Add(oneHour);
            UserControls_AnimatedListElements.ControlELement twoHours = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_HOUR_TWO, ControlID = "2h", Width = "120" };
            listbuttons.Add(twoHours);
            UserControls_AnimatedListElements.ControlELement fourHours = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_HOUR_FOUR, ControlID = "4h", Width = "120" };
            listbuttons.Add(fourHours);
            UserControls_AnimatedListElements.ControlELement eightHours = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_HOUR_EIGHT, ControlID = "8h", Width = "120" };
            listbuttons.Add(eightHours);
            UserControls_AnimatedListElements.ControlELement twelveHours = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_HOUR_TWELVE, ControlID = "12h", Width = "120" };
            listbuttons.Add(twelveHours);
            UserControls_AnimatedListElements.ControlELement oneDay = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_DAYS_ONE, ControlID = "1t", Width = "120" };
            listbuttons.Add(oneDay);
            UserControls_AnimatedListElements.ControlELement twoDays = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_DAYS_TWO, ControlID = "2t", Width = "120" };
            listbuttons.Add(twoDays);
            UserControls_AnimatedListElements.ControlELement threeDays = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_DAYS_THREE, ControlID = "3t", Width = "120" };
            listbuttons.Add(threeDays);
            UserControls_AnimatedListElements.ControlELement fourDays = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_DAYS_FOUR, ControlID = "4t", Width = "120" };
            listbuttons.Add(fourDays);
            UserControls_AnimatedListElements.ControlELement sevenDays = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_WEEKS_ONE, ControlID = "7t", Width = "120" };
            listbuttons.Add(sevenDays);
            UserControls_AnimatedListElements.ControlELement thirtyDays = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_MONTHS_ONE, ControlID = "30t", Width = "120" };
            listbuttons.Add(thirtyDays);
            UserControls_AnimatedListElements.ControlELement ninetyDays = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_MONTHS_THREE, ControlID = "90t", Width = "120" };
            listbuttons.Add(ninetyDays);
            UserControls_AnimatedListElements.ControlELement oneYear = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_YEARS_ONE, ControlID = "1J", Width = "120" };
            listbuttons.Add(oneYear);
        }
        else
        {
            // Using the enum names as IDs lets GetDataAvro parse them back with Enum.TryParse.
            UserControls_AnimatedListElements.ControlELement click10 = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_HOUR_TWO, ControlID = HBMeteoHistoryAvro.DataTimeSpan.TwoHours.ToString(), Width = "120" };
            listbuttons.Add(click10);
            UserControls_AnimatedListElements.ControlELement click11 = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_HOUR_SIX, ControlID = HBMeteoHistoryAvro.DataTimeSpan.SixHours.ToString(), Width = "120" };
            listbuttons.Add(click11);
            UserControls_AnimatedListElements.ControlELement click12 = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_HOUR_TWELVE, ControlID = HBMeteoHistoryAvro.DataTimeSpan.TwelveHours.ToString(), Width = "120" };
            listbuttons.Add(click12);
            UserControls_AnimatedListElements.ControlELement click13 = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_DAYS_ONE, ControlID = HBMeteoHistoryAvro.DataTimeSpan.OneDay.ToString(), Width = "120" };
            listbuttons.Add(click13);
            UserControls_AnimatedListElements.ControlELement click14 = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_WEEKS_ONE, ControlID = HBMeteoHistoryAvro.DataTimeSpan.SevenDays.ToString(), Width = "120" };
            listbuttons.Add(click14);
            UserControls_AnimatedListElements.ControlELement click15 = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_MONTHS_ONE, ControlID = HBMeteoHistoryAvro.DataTimeSpan.ThirtyDays.ToString(), Width = "120" };
            listbuttons.Add(click15);
            UserControls_AnimatedListElements.ControlELement click16 = new UserControls_AnimatedListElements.ControlELement { Text = Resources.Resource.TIMESPAN_YEARS_ONE, ControlID = HBMeteoHistoryAvro.DataTimeSpan.OneYear.ToString(), Width = "120" };
            listbuttons.Add(click16);
        }
        Graph.SliderElements = listbuttons;


        // The default is applied only on the first request or when nothing is selected, so the
        // user's choice survives postbacks. "1h" and TwoHours match the fallbacks of the two data
        // paths.
        if (!IsPostBack || string.IsNullOrWhiteSpace(Graph.AnimatedSelectedTimeFrame))
        {
            if (Meteo != null && Meteo.HistoryVersion < 10)
            {
                Graph.SetSelectedSliderElement = "1h";
            }
            else
            {
                Graph.SetSelectedSliderElement = HBMeteoHistoryAvro.DataTimeSpan.TwoHours.ToString();
            }
        }
    }

    /// <summary>
    /// Each of the three series is thinned separately by FilterList. The kept timestamps are then
    /// merged, and every merged date gets all three values from the input, sorted by date. E.g. avg
    /// keeps t1 and t3 and min keeps t2, so the result holds t1, t2 and t3, each with avg, min and
    /// max.
    /// </summary>
    public static List<HistoryData> FilterAndReduce(List<HistoryData> datas, int filterAmmount)
    {
        List<HistoryData> filtered = new List<HistoryData>();

        //filter all left values
        List<KeyValuePair<DateTime, double>> vectorAvg = new List<KeyValuePair<DateTime, double>>();
        List<KeyValuePair<DateTime, double>> vauesMin = new List<KeyValuePair<DateTime, double>>();
        List<KeyValuePair<DateTime, double>> valuesMax = new List<KeyValuePair<DateTime, double>>();

        foreach (HistoryData data in datas)
        {
            vectorAvg.Add(new KeyValuePair<DateTime, double>(data.Date, data.ValueAvg));
            vauesMin.Add(new KeyValuePair<DateTime, double>(data.Date, data.ValueMin));
            valuesMax.Add(new KeyValuePair<DateTime, double>(data.Date, data.ValueMax));
        }

        vectorAvg = FilterList(vectorAvg, filterAmmount);
        vauesMin = FilterList(vauesMin, filterAmmount);
        valuesMax = FilterList(valuesMax, filterAmmount);

        // add them to all values
        for (int i = 0; i < vectorAvg.Count; i++)
        {
            filtered.Add(new HistoryData() { Date = vectorAvg[i].Key });
        }

        for (int i = 0; i < vauesMin.Count; i++)
        {
            // The date match keeps a timestamp kept by more than one series from being added
            // twice.
            var filteredData = filtered.Where(o => o.Date.Equals(vauesMin[i].Key)).FirstOrDefault();
            if (filteredData == null)
            {
                filtered.Add(new HistoryData() { Date = vauesMin[i].Key });
            }
        }

        for (int i = 0; i < valuesMax.Count; i++)
        {
            var filteredData = filtered.Where(o => o.Date.Equals(valuesMax[i].Key)).FirstOrDefault();
            if (filteredData == null)
            {
                filtered.Add(new HistoryData() { Date = valuesMax[i].Key });
            }
        }


        // add min,max, avg
        foreach (HistoryData filtered_ in filtered)
        {
            // Values come from the original input, not from the thinned lists, which only decide
            // which dates survive; with duplicate dates the first match wins.
            HistoryData Value = datas.Where(o => o.Date == filtered_.Date).FirstOrDefault();
            if (Value != null)
            {
                filtered_.ValueAvg = Value.ValueAvg;
                filtered_.ValueMin = Value.ValueMin;
                filtered_.ValueMax = Value.ValueMax;
            }
        }

        // return
        return filtered.OrderBy(o => o.Date).ToList();
    }

    /// <summary>
    /// Uses the same change statistics and threshold clamp as GetDataLegacy, but has no
    /// minimum-time rule, and a skipped sample becomes the new reference value.
    /// </summary>
    public static List<KeyValuePair<DateTime, double>> FilterList(List<KeyValuePair<DateTime, double>> values, int filterAmmount)
    {
        int sampleCount = 0; // counting the real samples for writing into charts text

        List<KeyValuePair<DateTime, double>> GraphValueList2 = new List<KeyValuePair<DateTime, double>>();

        double lastValue = double.MinValue; // required for filtering
        double max = 0; // for auto scale
        double min = 0; // for auto scale
        double maxChange = 0; // for auto scale
        double minChange = 0; // for auto scale

        List<double> deltalist = new List<double>();

        foreach (var GraphValue in values)
        {
            var value = GraphValue.Value;
            // speichern der max/min aenderung
            if (Math.Abs(lastValue - double.MinValue) > 0.0002)
            {
                double thischange = Math.Abs(lastValue - value);
                deltalist.Add(thischange);
                lastValue = value;
                // speichern der min/max bzw änderungswerte
                if (value > max) max = value;
                if (value < min) min = value;
                if (thischange > maxChange) maxChange = thischange;
                if (thischange < minChange) minChange = thischange;
            }
            else
            {
                lastValue = value;
                min = value;
                max = value;
            }
        }

        // calc average change
        double sum = deltalist.Sum();
        double avgChange = sum / deltalist.Count;
        double maxMinDifference = maxChange - minChange;

        // amout per filter
        float FilterAmmount = 0;
        float FilterMultiplikator = 0;


        switch (filterAmmount)
        {
            case 0:
                FilterAmmount = 0f;
                FilterMultiplikator = 0f;
                break;
            case 1:
                FilterAmmount = 0.02f;
                FilterMultiplikator = 0.04f;
                break;
            case 2:
                FilterAmmount = 0.05f;
                FilterMultiplikator = 0.08f;
                break;
            case 3:
                FilterAmmount = 0.10f;
                FilterMultiplikator = 0.20f;
                break;
            default:
                break;
        }

        // Same clamp as in GetDataLegacy; filter level 0 leaves a threshold of 0, so every sample
        // is kept.
        if (avgChange / maxMinDifference < FilterAmmount)
        {
            avgChange = maxMinDifference * FilterAmmount;
        }

        if (avgChange / maxMinDifference > FilterMultiplikator)
        {
            avgChange = maxMinDifference * FilterMultiplikator;
        }

        double lastWriting = double.MinValue;

        int getlength = values.Count;
        for (int i = 0; i < values.Count; i++)
        {
            var GraphValue = values[i];
            double value = GraphValue.Value;
            // wenn high, low oder letzter eintrag dann schreib wert in liste
            double difference = lastWriting - value;
            // When a sample is close, lastWriting moves to it before the next sample is compared.
            // With threshold 0.1 and values 0, 0.05, 0.1, 0.15, only the first and last points are
            // kept.
            if (Math.Abs(difference) < Math.Abs(avgChange) && i != (getlength - 1))
            {
                if (values.Count <= i + 1)
                {
                    continue;
                }

                lastWriting = value;

                value = values[i + 1].Value;

                difference = lastWriting - value;

                if (Math.Abs(difference) < Math.Abs(avgChange))
                {
                    continue;
                }
            }

            GraphValueList2.Add(new KeyValuePair<DateTime, double>(GraphValue.Key, GraphValue.Value));

            sampleCount++;
            lastWriting = GraphValue.Value;
        }

        return GraphValueList2;
    }

    /// <summary>
    /// Each bucket becomes one entry with three labelled series: "time&amp;Name Avg|v*Name
    /// Min|v*Name Max|v;", with '*' between series and ';' between timestamps. Values always use
    /// "0.00" in the invariant culture and ignore ValueFormat.
    /// </summary>
    public static string GenerateChartsData(List<HistoryData> datas, string name)
    {
        string text = "";

        foreach (var data in datas)
        {
            text += data.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.CurrentUICulture) + "&" + name + " Avg|" + data.ValueAvg.ToString("0.00", CultureInfo.InvariantCulture) + "*";
            text += name + " Min|" + data.ValueMin.ToString("0.00", CultureInfo.InvariantCulture) + "*";
            text += name + " Max|" + data.ValueMax.ToString("0.00", CultureInfo.InvariantCulture) + ";";
        }

        // Drops the final ';'; an empty list returns an empty string, not "error".
        if (!string.IsNullOrWhiteSpace(text))
        {
            text = text.Remove(text.Length - 1);
        }

        if(text.EndsWith(";"))
        {
            text = text.Substring(0, text.Length - 1);
        }

        return text;
    }
}
