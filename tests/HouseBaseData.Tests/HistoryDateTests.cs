using System;
using HouseBaseData.Sensors.Meteo;
using Xunit;

namespace HouseBaseData.Tests
{
    /// <summary>
    /// A meteo history line is "dd.MM.yyyy HH:mm:ss;value" and is read in that format, whatever the
    /// server's culture (the meter values' lines alike: the site's manual meter values).
    /// </summary>
    public class HistoryDateTests
    {
        [Fact]
        public void A_history_line_is_read_day_first()
        {
            var history = new HBMeteoHistory(System.IO.Path.GetTempPath());

            Assert.Equal(new DateTime(2026, 1, 13, 8, 30, 5), history.HistoryValue("13.01.2026 08:30:05;12,5").Key);
            Assert.Equal(12.5, history.HistoryValue("13.01.2026 08:30:05;12,5").Value);
            Assert.Equal(new DateTime(2026, 1, 5, 8, 30, 5), history.MultiHistoryValue("05.01.2026 08:30:05;1;2").Key);
        }
    }
}
