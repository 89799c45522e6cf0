/*
 * Stores timestamped float readings in Avro files under HouseBasePath and serves them to charts as
 * [milliseconds since 1970, value] pairs. Each UTC day has a file Rec_dd.MM.yyyy.avro, and each
 * year a file RecYear_yyyy.avro that holds hourly means. Writes go through WriteRecordsToFile,
 * which creates a day file or appends to it. Reading a year file first runs
 * UpdateAnnualRecordsFile, which turns every finished day file not yet in that year file into
 * hourly means with GetHourlyRecords and appends them. GetTimeSeries picks a window from
 * DataTimeSpan and offset, reads day files for short spans and year files for longer ones, groups
 * the records into buckets of DataResolution width and returns one aggregate column.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Newtonsoft.Json;
using Avro.File;
using Deedle;
using HouseBaseData;

namespace HouseBaseData.Sensors.Meteo
{
    public class HBMeteoHistoryAvro : HBNode
    {
        /// <summary>
        /// Chart window choices: DataInterval gives each window's length and DataResolution its
        /// bucket width, while GetTimeSeries decides where the window ends.
        /// </summary>
        public enum DataTimeSpan
        {
            TwoHours,
            SixHours,
            TwelveHours,
            OneDay,
            OneDayLowRes,
            OneWeek,
            OneMonth,
            OneYear,
            All,
            Day,
            Week,
            DsWeek,
            Month,
            Year,
            SevenDays,
            ThirtyDays
        }

        /// <summary>
        /// Window length that is subtracted from the window end; a month counts as 30 days and a
        /// year as 360. For All, GetTimeSeries reads whole years and, with one record or none, uses
        /// that record's time, so this MaxValue is never subtracted from a date there.
        /// </summary>
        public static readonly Dictionary<DataTimeSpan, TimeSpan> DataInterval = new Dictionary<DataTimeSpan, TimeSpan>()
        {
            { DataTimeSpan.TwoHours, TimeSpan.FromHours(2) },
            { DataTimeSpan.SixHours,TimeSpan.FromHours(6) },
            { DataTimeSpan.TwelveHours, TimeSpan.FromHours(12) },
            { DataTimeSpan.OneDay,  TimeSpan.FromDays(1) },
            { DataTimeSpan.OneDayLowRes,  TimeSpan.FromDays(1) },
            { DataTimeSpan.OneWeek,  TimeSpan.FromDays(7) },
            { DataTimeSpan.DsWeek,  TimeSpan.FromDays(7) },
            { DataTimeSpan.OneMonth,  TimeSpan.FromDays(30) },
            { DataTimeSpan.OneYear,  TimeSpan.FromDays(360) },
            { DataTimeSpan.Day,  TimeSpan.FromDays(1) },
            { DataTimeSpan.Week,  TimeSpan.FromDays(7) },
            { DataTimeSpan.Month,  TimeSpan.FromDays(30) },
            { DataTimeSpan.Year,  TimeSpan.FromDays(360) },
            { DataTimeSpan.SevenDays,  TimeSpan.FromDays(7) },
            { DataTimeSpan.ThirtyDays,  TimeSpan.FromDays(30) },
            { DataTimeSpan.All,  TimeSpan.MaxValue }
        };
        /// <summary>
        /// Bucket width inside each window, for example TwoHours at 1 minute gives up to 120
        /// points, OneDay at 15 minutes gives 96 and OneWeek at 1 hour gives 168.
        /// </summary>
        public static readonly Dictionary<DataTimeSpan, TimeSpan> DataResolution = new Dictionary<DataTimeSpan, TimeSpan>()
        {
            { DataTimeSpan.TwoHours, TimeSpan.FromMinutes(1) },
            { DataTimeSpan.SixHours,TimeSpan.FromMinutes(5) },
            { DataTimeSpan.TwelveHours, TimeSpan.FromMinutes(10) },
            { DataTimeSpan.OneDay,  TimeSpan.FromMinutes(15) },
            { DataTimeSpan.OneDayLowRes,  TimeSpan.FromHours(2) },
            { DataTimeSpan.OneWeek,  TimeSpan.FromHours(1) },
            { DataTimeSpan.DsWeek,  TimeSpan.FromHours(14) }, // the week's averages as the energy flow's 12 bars
            { DataTimeSpan.OneMonth,  TimeSpan.FromDays(1) },
            { DataTimeSpan.OneYear,  TimeSpan.FromDays(7) },
            { DataTimeSpan.Day,  TimeSpan.FromMinutes(15) },
            { DataTimeSpan.Week,  TimeSpan.FromHours(1) },
            { DataTimeSpan.Month,  TimeSpan.FromDays(1) },
            { DataTimeSpan.Year,  TimeSpan.FromDays(7) },
            { DataTimeSpan.SevenDays,  TimeSpan.FromHours(1) },
            { DataTimeSpan.ThirtyDays,  TimeSpan.FromDays(1) },
            { DataTimeSpan.All,  TimeSpan.FromDays(7) }
        };


        public HBMeteoHistoryAvro(string houseBasePath) : base(houseBasePath)
        {
        }


        public HBMeteoHistoryAvro(HBNode node) : base(node)
        {
        }

        public string FilePathFromToday { get { return GetFilePathFromDate(DateTime.Now); } }

        public string GetFilePathFromDate(DateTime date)
        {
            // The name uses the UTC calendar date, so a local time just after midnight east of UTC
            // still maps to the previous day's file.
            return Path.Combine(HouseBasePath, $"Rec_{date.ToUniversalTime().Date.ToString("dd.MM.yyyy") + ".avro"}");
        }
        public string GetAnnualFilePathFromDate(DateTime date)
        {
            // Annual file named by the UTC year of date.
            return Path.Combine(HouseBasePath, $"RecYear_{date.ToUniversalTime().Date.ToString("yyyy") + ".avro"}");
        }

        /// <summary>
        /// All records go into the current UTC day's file, whatever their own timestamps are.
        /// </summary>
        public void WriteRecords(List<HBValueRecord> records)
        {
            WriteRecordsToFile(records, FilePathFromToday);
        }
        public void WriteRecord(HBValueRecord record, DateTime timestamp)
        {
            // Unlike WriteRecords, the target file follows the given timestamp, so late records
            // can land in past day files.
            var avroFile = GetFilePathFromDate(timestamp);
            WriteRecordsToFile(new List<HBValueRecord> { record }, avroFile);
        }
        /// <summary>
        /// A missing file is created with OpenWriter, and an existing one is opened with
        /// OpenAppendWriter, so earlier records stay. Records are written in list order.
        /// </summary>
        private void WriteRecordsToFile(List<HBValueRecord> records, string avroFile)
        {
            if (!File.Exists(avroFile))
            {
                using (var dataFileWriter = DataFileWriter<HBValueRecord>.OpenWriter(new Avro.Specific.SpecificWriter<HBValueRecord>(HBValueRecord._SCHEMA), avroFile))
                {
                    foreach (var avroRecord in records)
                    {
                        dataFileWriter.Append(avroRecord);
                    }
                }
            }
            else
            {
                using (var dataFileWriter = DataFileWriter<HBValueRecord>.OpenAppendWriter(new Avro.Specific.SpecificWriter<HBValueRecord>(HBValueRecord._SCHEMA), avroFile))
                {
                    foreach (var avroRecord in records)
                    {
                        dataFileWriter.Append(avroRecord);
                    }
                }
            }
        }
        /// <summary>
        /// Reads one day file and returns one record per hour holding the mean of that hour's
        /// values. A read error is logged and whatever was read before it is still used. A missing
        /// or empty file gives an empty list.
        /// </summary>
        private List<HBValueRecord> GetHourlyRecords(string avroFile)
        {
            var records = new List<HBValueRecord>();
            if (!File.Exists(avroFile)) return records;

            using (IFileReader<HBValueRecord> dataFileReader = DataFileReader<HBValueRecord>.OpenReader(avroFile, HBValueRecord._SCHEMA))
            {
                try
                {
                    foreach (HBValueRecord record in dataFileReader.NextEntries)
                    {
                        records.Add(record);
                    }
                }
                catch (Exception ex)
                {
                    WriteEventLog($"GetHourlyRecords: Exception reading Avro history file '{avroFile}': {RemoveNewLines(ex.Message)}");
                }
            }

            if (!records.Any()) return records;

            // OrderBy is stable, so for a repeated timestamp the record that came first in the
            // file is kept.
            records = records.OrderBy(record => record.Timestamp).GroupBy(record => record.Timestamp).Select(grouping => grouping.First()).ToList();
            var series = records.Select(r => KeyValue.Create(r.Timestamp, r.Value)).ToSeries();
            var startTime = series.FirstKey();
            // Buckets start at the first record's whole hour, for example a first record at 10:37
            // gives 10:00.
            var start = new DateTime(startTime.Year, startTime.Month, startTime.Day, startTime.Hour, 0, 0, DateTimeKind.Utc);
            var resampled = series.ResampleEquivalence(td =>
                {
                    // Integer truncation of minutes/60: a record at 12:05 with start 10:00 gives
                    // 125/60 → 2, key 12:00.
                    var offset = (int)((td - start).TotalMinutes / 60);
                    return start.AddMinutes(offset * 60);
                })
                .Select(data =>
                   data.Value.Mean());

            // Each output Timestamp is the bucket start, not the time of any source record.
            return resampled.Observations.Select(kvp => new HBValueRecord { Timestamp = kvp.Key, Value = (float)kvp.Value }).ToList();

        }

        /// <summary>
        /// Brings a RecYear_yyyy.avro file up to date from the day files of the same year in the
        /// same folder. A path that does not match, or that has no folder, leaves everything
        /// unchanged.
        /// </summary>
        public void UpdateAnnualRecordsFile(string path)
        {
            var fileName = Path.GetFileName(path);
            var match = Regex.Match(fileName, @"RecYear_(\d\d\d\d).avro", RegexOptions.IgnoreCase);
            if (!match.Success) return;

            var dir = Path.GetDirectoryName(path);
            if (string.IsNullOrWhiteSpace(dir)) return;
            // The ? wildcards admit any day and month of the year taken from the annual file name.
            var dailyFiles = Directory.GetFiles(dir, "Rec_??.??." + match.Groups[1].Value + ".avro").ToList();

            var availableDates = new Dictionary<DateTime, string>();
            // Anchored at the end so it matches the full path that GetFiles returns; TryParseExact
            // then drops names that are not real dates.
            var fileNameRegex = new Regex(@"Rec_(\d\d\.\d\d\.\d\d\d\d)\.avro$", RegexOptions.Compiled | RegexOptions.IgnoreCase);
            foreach (var dailyFile in dailyFiles)
            {
                match = fileNameRegex.Match(dailyFile);
                if (match.Success)
                {
                    DateTime date;
                    if (DateTime.TryParseExact(match.Groups[1].Value, "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, out date))
                    {
                        availableDates[date] = dailyFile;
                    }
                }
            }

            // MinValue makes every day qualify when no annual file exists yet.
            DateTime lastDate = DateTime.MinValue;
            if (File.Exists(path))
            {
                using (IFileReader<HBValueRecord> dataFileReader = DataFileReader<HBValueRecord>.OpenReader(path, HBValueRecord._SCHEMA))
                {
                    foreach (HBValueRecord record in dataFileReader.NextEntries)
                    {
                        // The last entry in file order wins, so the annual file is taken to be
                        // appended in date order.
                        lastDate = record.Timestamp.Date;
                    }
                }
            }

            foreach (var date in availableDates.Keys.OrderBy(d => d))
            {
                var dateTimeUtc = DateTime.SpecifyKind(date, DateTimeKind.Utc);
                // A day is appended only if it comes after the last day already in the annual file
                // and before the local today. Today's file, which may still grow, is folded in on
                // a later call. Example: the annual file ends on day D, and files exist for D−1,
                // D, D+1 and today, so only D+1 is appended.
                if (dateTimeUtc > lastDate && date < DateTime.Today)
                {
                    var records = GetHourlyRecords(availableDates[date]);
                    WriteRecordsToFile(records, path);
                }
            }
        }

        /// <summary>
        /// Reads only the day files for startDate and endDate; the set holds one path when both
        /// fall on the same UTC day. Records are kept when start &lt; Timestamp ≤ end, both
        /// compared in UTC.
        /// </summary>
        public List<HBValueRecord> ReadDayRecords(DateTime startDate, DateTime endDate)
        {
            var fileDates = new HashSet<string>();
            fileDates.Add(GetFilePathFromDate(startDate));
            fileDates.Add(GetFilePathFromDate(endDate));

            var records = new List<HBValueRecord>();
            foreach (var avroFile in fileDates)
            {
                if (File.Exists(avroFile))
                {
                    using (IFileReader<HBValueRecord> dataFileReader = DataFileReader<HBValueRecord>.OpenReader(avroFile, HBValueRecord._SCHEMA))
                    {
                        try
                        {
                            foreach (HBValueRecord record in dataFileReader.NextEntries)
                            {
                                if (record.Timestamp > startDate.ToUniversalTime() && record.Timestamp <= endDate.ToUniversalTime())
                                {
                                    records.Add(record);
                                }
                            }
                        }
                        catch (Exception ex)
                        {
                            WriteEventLog($"ReadDayRecords: Exception reading Avro history file '{avroFile}': {RemoveNewLines(ex.Message)}");
                        }
                    }
                }
            }

            if (!records.Any())
            {
                // Add a bogus record to ensure that this date appears in the chart.
                // This happens for quiet sensors in the middle of the night.
                records.Add(new HBValueRecord { Timestamp = new DateTime(endDate.Year, endDate.Month, endDate.Day) });
            }

            // Sorted, and one record kept per timestamp, so appends from several writes do not
            // double points.
            records = records.OrderBy(record => record.Timestamp).GroupBy(record => record.Timestamp).Select(grouping => grouping.First()).ToList();
            return records;
        }

        /// <summary>
        /// Same as ReadDayRecords but over the year files, with both bounds inclusive and without
        /// removing repeated timestamps. Each file is refreshed from the day files before it is
        /// read.
        /// </summary>
        public List<HBValueRecord> ReadAnnualRecords(DateTime startDate, DateTime endDate)
        {
            var fileDates = new HashSet<string>();
            fileDates.Add(GetAnnualFilePathFromDate(startDate));
            fileDates.Add(GetAnnualFilePathFromDate(endDate));

            var records = new List<HBValueRecord>();
            foreach (var avroFile in fileDates)
            {
                UpdateAnnualRecordsFile(avroFile);
                if (File.Exists(avroFile))
                {
                    using (IFileReader<HBValueRecord> dataFileReader = DataFileReader<HBValueRecord>.OpenReader(avroFile, HBValueRecord._SCHEMA))
                    {
                        foreach (HBValueRecord record in dataFileReader.NextEntries)
                        {
                            if (record.Timestamp >= startDate.ToUniversalTime() && record.Timestamp <= endDate.ToUniversalTime())
                            {
                                records.Add(record);
                            }
                        }
                    }
                }
            }

            if (!records.Any())
            {
                // Add a bogus record to ensure that this date appears in the chart.
                // This happens for quiet sensors in the middle of the night.
                records.Add(new HBValueRecord { Timestamp = new DateTime(endDate.Year, endDate.Month, endDate.Day) });
            }

            return records;
        }

        /// <summary>
        /// Builds chart points for the window. offset moves the window back by that many whole
        /// DataInterval lengths; 0 means the window that holds date.
        /// </summary>
        public List<List<double>> GetTimeSeries(DateTime date, string aggregate, DataTimeSpan dataTimeSpan = DataTimeSpan.OneDay, int offset = 0)
        {
            List<HBValueRecord> records = new List<HBValueRecord>();
            DateTime startDate;
            // Default end used by spans that no case below sets.
            DateTime lastDateTime = date.AddMinutes(-DataInterval[dataTimeSpan].TotalMinutes * offset);

            switch (dataTimeSpan)
            {
                case DataTimeSpan.TwoHours:
                case DataTimeSpan.SixHours:
                case DataTimeSpan.TwelveHours:
                case DataTimeSpan.OneDayLowRes:
                    lastDateTime = date.AddMinutes(-DataInterval[dataTimeSpan].TotalMinutes * offset);
                    records = ReadDayRecords(lastDateTime.Subtract(DataInterval[dataTimeSpan]), lastDateTime);
                    break;
                case DataTimeSpan.OneDay:
                case DataTimeSpan.Day:
                    // OneDay example: whatever time date has, the window ends at 23:59 of that
                    // day. With offset 1 it ends at 23:59 of the day before, and it starts one day
                    // earlier still, with the start itself excluded.
                    lastDateTime = new DateTime(date.Year, date.Month, date.Day).AddDays(1).AddMinutes(-1);
                    lastDateTime = lastDateTime.AddDays(-DataInterval[dataTimeSpan].TotalDays * offset);
                    records = ReadDayRecords(lastDateTime.Subtract(DataInterval[dataTimeSpan]), lastDateTime);
                    break;
                case DataTimeSpan.Week:
                    // Week is the calendar week (Monday to Sunday) holding date.
                    date = date.AddDays(6 - ((int)date.DayOfWeek + 6) % 7);
                    goto case DataTimeSpan.OneWeek;
                case DataTimeSpan.OneWeek:
                case DataTimeSpan.DsWeek:
                case DataTimeSpan.SevenDays:
                case DataTimeSpan.ThirtyDays:
                    lastDateTime = new DateTime(date.Year, date.Month, date.Day).AddDays(1).AddMinutes(-1);
                    lastDateTime = lastDateTime.AddDays(-DataInterval[dataTimeSpan].TotalDays * offset);
                    records = ReadAnnualRecords(lastDateTime.Subtract(DataInterval[dataTimeSpan]), lastDateTime);
                    break;
                case DataTimeSpan.OneMonth:
                case DataTimeSpan.Month:
                    // Ends at the last minute of date's month and reaches back 30 days.
                    lastDateTime = new DateTime(date.Year, date.Month, 1).AddMonths(1).AddMinutes(-1);
                    lastDateTime = lastDateTime.AddDays(-DataInterval[dataTimeSpan].TotalDays * offset);
                    records = ReadAnnualRecords(lastDateTime.Subtract(DataInterval[dataTimeSpan]), lastDateTime);
                    break;
                case DataTimeSpan.OneYear:
                case DataTimeSpan.Year:
                    // Ends at 23:59 on 31 December of date's year and reaches back 360 days.
                    lastDateTime = new DateTime(date.Year + 1, 1, 1).AddMinutes(-1);
                    lastDateTime = lastDateTime.AddDays(-DataInterval[dataTimeSpan].TotalDays * offset);
                    records = ReadAnnualRecords(lastDateTime.Subtract(DataInterval[dataTimeSpan]), lastDateTime);
                    break;
                case DataTimeSpan.All:
                    // All reads each year that has a daily or annual file (named ..._yyyy), up to
                    // the year of date, or that year alone when there is none.
                    foreach (var year in FindAttributes("Rec*.avro").Select(name => int.Parse(name.Substring(name.Length - 4))).Where(year => year <= date.Year).DefaultIfEmpty(date.Year).Distinct().OrderBy(year => year))
                    {
                        // Each year is read from 1 January up to the last tick of the year.
                        records.AddRange(ReadAnnualRecords(new DateTime(year, 1, 1), new DateTime(year + 1, 1, 1).AddTicks(-1)));
                    }
                    break;
            }

            // The read methods always return at least one record; with one or none, a single point
            // at the window start (for All, at the record's time) is returned.
            if (records.Count <= 1)
            {
                // The fallback record made by the read methods has Value 0, so the point shows a
                // zero value at the window start.
                return new List<List<double>> { new List<double> { ((dataTimeSpan == DataTimeSpan.All ? records.First().Timestamp : lastDateTime.Subtract(DataInterval[dataTimeSpan])) - new DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds * 1000, (double)records.First().Value } };
            }

            records = records.OrderBy(record => record.Timestamp).ToList();
            var series = records.Select(r => KeyValue.Create(r.Timestamp, r.Value)).ToSeries();
            var startTime = series.FirstKey();
            // Buckets count from the whole hour of the earliest record, not from the window start.
            startDate = new DateTime(startTime.Year, startTime.Month, startTime.Day, startTime.Hour, 0, 0);
            var resampled = series.ResampleEquivalence(td =>
            {
                // Bucket index is the number of whole resolution steps since startDate, for
                // example OneDay with start 10:00 and a record at 10:40 gives 40/15 → 2, key
                // 10:30. Keys are also moved forward by offset window lengths, so an earlier
                // window's buckets carry times inside the current window.
                var intervallIndex = (int)((td - startDate).TotalMinutes / DataResolution[dataTimeSpan].TotalMinutes);
                var intervallStart = startDate.AddMinutes(DataInterval[dataTimeSpan].TotalMinutes * offset);
                var intervallRest = intervallStart.AddMinutes((intervallIndex * DataResolution[dataTimeSpan].TotalMinutes));
                return intervallRest;
            })
                .Select(data =>
                  new
                  {
                      First = data.Value.FirstValue(),
                      Max = data.Value.Max(),
                      Last = data.Value.LastValue(),
                      Min = data.Value.Min(),
                      Mean = data.Value.Mean(),
                      avg = data.Value.Mean(),
                      Count = data.Value.ValueCount,
                      Gain = data.Value.LastValue() - data.Value.FirstValue()
                  });
            // The aggregate argument must name one of the projected columns: First, Max, Last,
            // Min, Mean (also as avg), Count or Gain.
            var table = Deedle.Frame.FromRecords(resampled);
            // Each bucket key passes through ToLocalTime before the epoch difference, so the
            // milliseconds count local clock time.
            return table[aggregate].Observations.Select(kvp => new List<double> { (kvp.Key.ToLocalTime() - new DateTime(1970, 1, 1)).TotalSeconds * 1000, (double)kvp.Value }).ToList();
        }

        public string GetTimeSeriesJson(DateTime date, string aggregate, DataTimeSpan dataTimeSpan = DataTimeSpan.OneDay, int offset = 0)
        {
            var list = GetTimeSeries(date, aggregate, dataTimeSpan, offset);
            // Serialises the pairs as a JSON array of [ms, value] arrays.
            return JsonConvert.SerializeObject(list);
        }
    }
}
