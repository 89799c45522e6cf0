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

        [Fact]
        public void Day_gives_the_calendar_day_holding_the_date()
        {
            var day = DateTime.Today.AddDays(-1);

            var values = Values(HBMeteoHistoryAvro.DataTimeSpan.Day, day.AddHours(12), day.AddHours(-2), day.AddHours(1), day.AddHours(20));

            Assert.Equal(new[] { 2.0, 3.0 }, values);
        }

        [Fact]
        public void Week_gives_the_calendar_week_from_monday_to_sunday()
        {
            var monday = DateTime.Today.AddDays(-((int)DateTime.Today.DayOfWeek + 6) % 7 - 14).AddHours(10);

            var values = Values(HBMeteoHistoryAvro.DataTimeSpan.Week, monday.AddDays(2), monday.AddDays(-1), monday, monday.AddDays(6), monday.AddDays(7));

            Assert.Equal(new[] { 2.0, 3.0 }, values);
        }

        [Fact]
        public void Month_gives_the_calendar_month_holding_the_date()
        {
            var first = new DateTime(DateTime.Today.Year, DateTime.Today.Month, 1).AddMonths(-1).AddHours(10);

            var values = Values(HBMeteoHistoryAvro.DataTimeSpan.Month, first.AddDays(4), first.AddDays(-3), first.AddDays(1), first.AddMonths(1).AddDays(-1));

            Assert.Equal(new[] { 2.0, 3.0 }, values);
        }

        [Fact]
        public void Year_gives_the_calendar_year_holding_the_date()
        {
            var first = new DateTime(DateTime.Today.Year - 1, 1, 1).AddHours(10);

            var values = Values(HBMeteoHistoryAvro.DataTimeSpan.Year, first.AddMonths(6), first.AddDays(-20), first.AddDays(10), first.AddMonths(11).AddDays(14));

            Assert.Equal(new[] { 2.0, 3.0 }, values);
        }

        [Fact]
        public void Thirty_days_gives_the_past_thirty_days_in_daily_steps()
        {
            var day = DateTime.Today.AddHours(10);

            var values = Values(HBMeteoHistoryAvro.DataTimeSpan.ThirtyDays, DateTime.Now, day.AddDays(-31), day.AddDays(-20), day.AddDays(-2), day.AddDays(-2).AddHours(1));

            Assert.Equal(new[] { 2.0, 4.0 }, values);
        }

        [Fact]
        public void All_gives_every_past_day_in_weekly_steps()
        {
            var day = DateTime.Today.AddHours(10);

            var values = Values(HBMeteoHistoryAvro.DataTimeSpan.All, DateTime.Now, day.AddDays(-400), day.AddDays(-20), day.AddDays(-3));

            Assert.Equal(new[] { 1.0, 2.0, 3.0 }, values);
        }

        /// <summary>
        /// Writes one record per time, valued 1, 2, 3 … in order, and gives the span's Max values at date.
        /// </summary>
        private static double[] Values(HBMeteoHistoryAvro.DataTimeSpan span, DateTime date, params DateTime[] times)
        {
            using (var root = new TempRoot())
            {
                var history = new HBMeteoHistoryAvro(root.Sub("History"));
                history.MakePath();
                for (int i = 0; i < times.Length; i++)
                {
                    var time = times[i].ToUniversalTime();
                    history.WriteRecord(new HBValueRecord { Timestamp = time, Value = i + 1 }, time);
                }
                return history.GetTimeSeries(date, "Max", span).Select(point => point[1]).ToArray();
            }
        }
    }
}
