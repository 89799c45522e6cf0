using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using HouseBaseData.Sensors;

namespace HouseBaseData.Controls
{
    /// <summary>
    /// The energy overview's production and consumption (Controls/ProductionConsumption): the weather
    /// sensors it charts in a fixed order (0 grid, 1 home, 2 solar, 3 battery), their points of a day read
    /// from the sensors' history, and each past day's totals and points kept as a summary.
    /// </summary>
    public class HBProductionConsumption : HBNode
    {
        public HBProductionConsumption() : base(Path.Combine(HouseBaseRoot, "Controls", "ProductionConsumption"))
        {
        }

        /// <summary>
        /// One charted sensor: its entry name and whether its values are charted with the sign flipped.
        /// </summary>
        public class ProducionConsumtionMeteo
        {
            public string Entryname { get; set; }

            public bool Invert { get; set; }
        }

        /// <summary>
        /// The values of every charted sensor at one time, in the order of ListOfMeteos.
        /// </summary>
        public class DataPoint
        {
            public DateTime Time { get; set; }

            public List<double> Values { get; set; } = new List<double>();
        }

        public class DayData
        {
            public List<DataPoint> DataPoints { get; set; } = new List<DataPoint>();

            public List<DataPoint> DataPointsFiltered { get; set; } = new List<DataPoint>();

            public List<string> Descriptions { get; set; } = new List<string>();

            /// <summary>
            /// Keeps the first and last point and each point where a value moved away from the last kept
            /// point by more than the given share of it and by more than the given amount.
            /// </summary>
            public void GenerateFilteredData(double share, double amount)
            {
                DataPointsFiltered = new List<DataPoint>();
                for (int i = 0; i < DataPoints.Count; i++)
                {
                    DataPoint last = DataPointsFiltered.LastOrDefault();
                    if (last == null || i == DataPoints.Count - 1
                        || DataPoints[i].Values.Where((value, index) => Math.Abs(value - last.Values[index]) > Math.Max(share * Math.Abs(last.Values[index]), amount)).Any())
                    {
                        DataPointsFiltered.Add(DataPoints[i]);
                    }
                }
            }
        }

        /// <summary>
        /// A past day as kept: its filtered points and the totals of its points (sums of the sensors' values).
        /// </summary>
        public class DaySummary : DayData
        {
            public double EnerygBought { get; set; }

            public double EnergyUsed { get; set; }

            public double EnergySold { get; set; }

            public double EnergyBalance { get; set; }

            public double EnergyUsedSolar { get; set; }

            public double EnergyUsedBattery { get; set; }

            public double EnergyUsedNetz { get; set; }
        }

        /// <summary>
        /// The charted sensors, one "entry name;invert" line each (Meteos).
        /// </summary>
        public List<ProducionConsumtionMeteo> ListOfMeteos
        {
            get
            {
                return (ReadText("Meteos") ?? "").Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries)
                    .Select(line => line.Split(';'))
                    .Select(parts => new ProducionConsumtionMeteo { Entryname = parts[0], Invert = parts.Length > 1 && parts[1].Trim().Equals("true", StringComparison.OrdinalIgnoreCase) })
                    .ToList();
            }
        }

        public string Unit => ReadText("Unit", "W", false);

        public string ValueFormat => ReadText("ValueFormat", "0", false);

        /// <summary>
        /// The day's points: at each time one of the sensors recorded a value, every sensor's latest value
        /// (0 before its first); the descriptions are the sensors' display names.
        /// </summary>
        public DayData GetDataPointsForDay(DateTime day)
        {
            var dayData = new DayData();
            var histories = new List<List<KeyValuePair<DateTime, double>>>();
            foreach (ProducionConsumtionMeteo entry in ListOfMeteos)
            {
                HBMeteo meteo = HBMeteo.FindByEntryName(entry.Entryname);
                dayData.Descriptions.Add(meteo != null ? meteo.DisplayName : entry.Entryname);
                histories.Add(meteo == null || !meteo.HistoryDataAvro.Exists()
                    ? new List<KeyValuePair<DateTime, double>>()
                    : meteo.HistoryDataAvro.ReadDayRecords(day, day.AddDays(1)).Where(record => record.Timestamp > day.ToUniversalTime())
                        .Select(record => new KeyValuePair<DateTime, double>(record.Timestamp.ToLocalTime(), record.Value)).ToList());
            }
            foreach (DateTime time in histories.SelectMany(history => history.Select(record => record.Key)).Distinct().OrderBy(time => time))
            {
                dayData.DataPoints.Add(new DataPoint
                {
                    Time = time,
                    Values = histories.Select(history => history.Where(record => record.Key <= time).Select(record => record.Value).LastOrDefault()).ToList()
                });
            }
            return dayData;
        }

        private HBNode SummaryNode(DateTime day) => GetSubNode("Summary").GetSubNode(day.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture));

        public bool ExistSummaryData(DateTime day) => SummaryNode(day).Exists();

        /// <summary>
        /// Keeps the day's points, filtered by FilterAmmount, and its totals as the overview counts them
        /// (0 grid: positive bought, negative sold; 1 home used, covered by the grid, then solar, then battery).
        /// </summary>
        public void MoveDataToSummary(DateTime day)
        {
            DayData dayData = GetDataPointsForDay(day);
            var meteos = ListOfMeteos;
            double bought = 0, used = 0, sold = 0, balance = 0, solar = 0, battery = 0, grid = 0;
            foreach (DataPoint point in dayData.DataPoints)
            {
                double powerGrid = 0, remaining = 0;
                for (int i = 0; i < point.Values.Count; i++)
                {
                    double value = meteos[i].Invert ? -point.Values[i] : point.Values[i];
                    if (i == 0)
                    {
                        if (value > 0) { bought += value; powerGrid = value; } else { sold += value; }
                        balance += value;
                    }
                    else if (i == 1)
                    {
                        used += value;
                        grid += powerGrid;
                        remaining = value - powerGrid;
                    }
                    else if ((i == 2 || i == 3) && remaining > 0 && value > 0)
                    {
                        if (i == 2) { solar += Math.Min(value, remaining); } else { battery += Math.Min(value, remaining); }
                        remaining -= value;
                    }
                }
            }
            dayData.GenerateFilteredData(0.1, ReadFloatText("FilterAmmount", 200));

            HBNode summary = SummaryNode(day);
            summary.MakePath();
            summary.WriteText("Descriptions", string.Join(";", dayData.Descriptions));
            summary.WriteText("Totals", string.Join(";", new[] { bought, used, sold, balance, solar, battery, grid }.Select(total => total.ToString(CultureInfo.InvariantCulture))));
            summary.WriteText("Points", string.Join(Environment.NewLine, dayData.DataPointsFiltered.Select(point =>
                point.Time.ToString("HH:mm:ss", CultureInfo.InvariantCulture) + ";" + string.Join(";", point.Values.Select(value => value.ToString(CultureInfo.InvariantCulture))))));
        }

        public DaySummary LoadDaySummary(DateTime day)
        {
            HBNode node = SummaryNode(day);
            List<double> totals = (node.ReadText("Totals") ?? "").Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries)
                .Select(total => double.Parse(total, CultureInfo.InvariantCulture)).Concat(Enumerable.Repeat(0d, 7)).ToList();
            return new DaySummary
            {
                EnerygBought = totals[0], EnergyUsed = totals[1], EnergySold = totals[2], EnergyBalance = totals[3],
                EnergyUsedSolar = totals[4], EnergyUsedBattery = totals[5], EnergyUsedNetz = totals[6],
                Descriptions = (node.ReadText("Descriptions") ?? "").Split(';').ToList(),
                DataPointsFiltered = (node.ReadText("Points") ?? "").Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries)
                    .Select(line => line.Split(';'))
                    .Select(parts => new DataPoint
                    {
                        Time = day.Add(TimeSpan.ParseExact(parts[0], @"hh\:mm\:ss", CultureInfo.InvariantCulture)),
                        Values = parts.Skip(1).Select(value => double.Parse(value, CultureInfo.InvariantCulture)).ToList()
                    }).ToList()
            };
        }
    }
}
