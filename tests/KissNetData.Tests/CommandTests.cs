using System.Globalization;
using System.Threading;
using KissNetData.Command;
using KissNetData.Event;
using Xunit;

namespace KissNetData.Tests
{
    public class CommandTests
    {
        [Fact]
        public void ColourCommandReadsBackTheSameUnderAGermanCulture()
        {
            CultureInfo before = Thread.CurrentThread.CurrentCulture;
            try
            {
                Thread.CurrentThread.CurrentCulture = new CultureInfo("de-DE");
                var command = new KissNetCommandColorDimmerSet("CLOUD", "KISS1", 2, 120f, 0.5f, 0.25f);
                Assert.Equal("CLOUD;KISS1;CommandColorDimmerSet;2;120;0.5;0.25;-1", command.DataWithoutCr);

                var read = Assert.IsType<KissNetCommandColorDimmerSet>(KissNetFactory.CreateTelegram(command.DataWithoutCr + "\r"));
                Assert.Equal(2, read.Channel);
                Assert.Equal(command.DataWithoutCr, read.DataWithoutCr);
            }
            finally
            {
                Thread.CurrentThread.CurrentCulture = before;
            }
        }

        [Fact]
        public void SeparatorsAndLineBreaksInAValueAreEscaped()
        {
            var command = new KissNetCommandSystemConfig("CLOUD", "KISS1", "Led", "7;7\\0\r\n");
            Assert.Equal(@"CLOUD;KISS1;CommandSystemConfig;Led;7\;7\\0\r\n", command.DataWithoutCr);

            var read = Assert.IsType<KissNetEventSystemConfig>(KissNetFactory.CreateTelegram(@"KISS1;CLOUD;EventSystemConfig;Led;7\;7\\0\r\n"));
            Assert.Equal("Led", read.Config);
            Assert.Equal("7;7\\0\r\n", read.Value);
        }
    }
}
