using System.Drawing;
using System.Globalization;
using System.Threading;
using InterfacesAndClasses2.Helper;
using Xunit;

namespace InterfacesAndClasses2.Tests
{
    public class DrawingAndLanguageTests
    {
        [Fact]
        public void HsvOfGreenComesBackAsItsHexString()
        {
            double hue = 0, saturation = 0, value = 0;
            DrawingHelper.ColorToHSV(Color.FromArgb(255, 0, 255, 0), ref hue, ref saturation, ref value);

            Assert.Equal(120, hue, 3);
            Assert.Equal(1, saturation, 3);
            Assert.Equal(1, value, 3);
            // PopUpDimmer colours the saturation slider this way.
            Assert.Equal("00FF00", DrawingHelper.ConvertColorToRGBHexString(DrawingHelper.ColorFromHSV(hue, 1, 1)));
        }

        [Fact]
        public void LanguageTextMapsToTheUiLanguageOrToNothing()
        {
            CultureInfo before = Thread.CurrentThread.CurrentUICulture;
            try
            {
                Thread.CurrentThread.CurrentUICulture = new CultureInfo("en-US");
                Assert.Equal("Light", LanguageHelper.MapLanguageText("[!DE]Licht [!EN]Light"));
                Assert.Null(LanguageHelper.MapLanguageText("[!DE]Licht"));
                Assert.Null(LanguageHelper.MapLanguageText("Licht"));
            }
            finally
            {
                Thread.CurrentThread.CurrentUICulture = before;
            }
        }
    }
}
