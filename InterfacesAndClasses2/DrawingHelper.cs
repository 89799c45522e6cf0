using altaVio.Graphics;

namespace InterfacesAndClasses2
{
    /// <summary>
    /// The colour calculations of altaVio.Graphics (ColorFromHSV, ConvertColorToRGBHexString, ...)
    /// under the name the device and web parts use. Hue is in degrees, saturation and value in 0..1.
    /// </summary>
    public class DrawingHelper : ColorCalculations
    {
        /// <summary>
        /// The callers keep hue, saturation and value in their own variables and pass them by ref.
        /// </summary>
        public static void ColorToHSV(System.Drawing.Color color, ref double hue, ref double saturation, ref double value)
        {
            ColorCalculations.ColorToHSV(color, out hue, out saturation, out value);
        }
    }
}
