using altaVio.Graphics;
using Xunit;

namespace altaVio.Graphics.Tests
{
    public class ColorTests
    {
        [Fact]
        public void HexStringRoundTripsAndBadLengthGivesOpaqueBlack()
        {
            var color = new Color("1A2B3C");
            Assert.Equal(0x1A, color.Red);
            Assert.Equal(0x2B, color.Green);
            Assert.Equal(0x3C, color.Blue);
            Assert.Equal("1A2B3C", color.ToStringRgbHex());

            color.SetFromRgbHexString("80FF0000");
            Assert.Equal(0x80, color.Alpha);
            Assert.Equal(255, color.Red);

            color.SetFromRgbHexString("123");
            Assert.Equal("000000", color.ToStringRgbHex());
            Assert.Equal(255, color.Alpha);
        }

        [Fact]
        public void HsvOfPureRedIsHueZeroFullSaturationAndValue()
        {
            var color = new Color(255, 0, 0);
            Assert.Equal(0, color.Hue, 3);
            Assert.Equal(1, color.Saturation0to1, 3);
            Assert.Equal(100, color.Value0to100, 3);
        }

        [Fact]
        public void FadingStepsTowardsTargetAndEndsOnIt()
        {
            var fading = new ColorFading(new Color(0, 0, 0), new Color(200, 0, 0), 255);
            Assert.Equal(50, fading.GetTimerInterval());

            var ticks = 0;
            Color last = null;
            while (fading.GetIsFading())
            {
                last = fading.GetNextColor();
                ticks++;
            }

            Assert.Equal(new Color(200, 0, 0), last);
            Assert.Equal(4, ticks);
        }

        [Fact]
        public void NearestColorPicksClosestEntryOfTheMap()
        {
            var map = new[] { new Color(0, 0, 0), new Color(250, 250, 250), new Color(0, 0, 255) };
            Assert.Equal(1, new Color(240, 240, 230).FindNearestColor(map));
        }
    }
}
