using System;
using System.Linq;
using HouseBaseData.Sensors.Meteo;
using Xunit;

namespace HouseBaseData.Tests
{
    /// <summary>
    /// Meteo values go to one Avro file per day; past days are folded into hourly means in the
    /// annual file, which the week and month charts read.
    /// </summary>
    public class MeteoHistoryTests
    {
        [Fact]
        public void Past_days_are_read_back_as_hourly_means()
        {
            using (var root = new TempRoot())
            {
                var history = new HBMeteoHistoryAvro(root.Sub("Sensors", "Meteo", "Outside", "History"));
                history.MakePath();
                var day = DateTime.UtcNow.Date.AddDays(-3);
                history.WriteRecord(new HBValueRecord { Timestamp = day.AddHours(10), Value = 1 }, day.AddHours(10));
                history.WriteRecord(new HBValueRecord { Timestamp = day.AddHours(10.5), Value = 3 }, day.AddHours(10.5));
                history.WriteRecord(new HBValueRecord { Timestamp = day.AddHours(11.25), Value = 5 }, day.AddHours(11.25));

                var hourly = history.ReadAnnualRecords(day, day.AddDays(1));

                Assert.Equal(new[] { day.AddHours(10), day.AddHours(11) }, hourly.Select(r => r.Timestamp.ToUniversalTime()));
                Assert.Equal(new[] { 2f, 5f }, hourly.Select(r => r.Value));
            }
        }

        [Fact]
        public void Time_series_gives_the_chosen_aggregate_per_interval()
        {
            using (var root = new TempRoot())
            {
                var history = new HBMeteoHistoryAvro(root.Sub("History"));
                history.MakePath();
                var now = DateTime.Now;
                var start = new DateTime(now.Year, now.Month, now.Day, now.Hour, 0, 0).AddHours(-1);
                foreach (var minutes in new[] { 0.5, 0.75, 5.5 })
                {
                    var time = start.AddMinutes(minutes).ToUniversalTime();
                    history.WriteRecord(new HBValueRecord { Timestamp = time, Value = (float)minutes * 4 }, time);
                }

                var series = history.GetTimeSeries(start.AddHours(1), "Max", HBMeteoHistoryAvro.DataTimeSpan.TwoHours);

                Assert.Equal(new[] { 3.0, 22.0 }, series.Select(point => point[1]));
            }
        }

        [Fact]
        public void The_average_week_gives_the_means_of_the_past_days_in_fourteen_hour_steps()
        {
            using (var root = new TempRoot())
            {
                var history = new HBMeteoHistoryAvro(root.Sub("History"));
                history.MakePath();
                var day = DateTime.UtcNow.Date.AddDays(-2);
                foreach (var hours in new[] { 10.0, 11.0, 34.0 })
                {
                    history.WriteRecord(new HBValueRecord { Timestamp = day.AddHours(hours), Value = (float)hours }, day.AddHours(hours));
                }

                var series = history.GetTimeSeries(DateTime.Now, "avg", HBMeteoHistoryAvro.DataTimeSpan.DsWeek);

                Assert.Equal(new[] { 10.5, 34.0 }, series.Select(point => point[1]));
            }
        }
    }
}
