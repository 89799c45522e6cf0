/*
 * Builds a new bitmap of the source's size pixel by pixel, leaving the source as it is. ChangeHue
 * turns each pixel's hue by a fraction of a full turn through an HSV round trip and keeps its
 * alpha. ColorToAlpha passes each pixel, with white, to ColorCalculations.ColorToAlpha.
 */
namespace altaVio.Graphics {
    using System.Drawing;

    public class BitmapCalculations {
        public static Bitmap ChangeHue(Bitmap source, double hue) {
            Bitmap bm = new Bitmap(source.Width, source.Height);
            // y runs over the width and x over the height, and both go to GetPixel and SetPixel in
            // that order, so y is the horizontal coordinate.
            for (int y = 0; y < source.Width; y++) {
                for (int x = 0; x < source.Height; x++) {
                    System.Drawing.Color sourceColor = source.GetPixel(y, x);
                    byte sourceAlpha = sourceColor.A;
                    double h, s, v;
                    ColorCalculations.ColorToHSV(sourceColor, out h, out s, out v);
                    // The modulo, taken again after adding 360, keeps h in 0 to 360 for a negative
                    // shift too; for example h 300 with hue 0.25 gives (300 + 90) % 360 = 30.
                    h = (float)(((h + 360 * hue) % 360 + 360) % 360);
                    sourceColor = ColorCalculations.ColorFromHSV(h, s, v);
                    // The source alpha is put back onto the converted colour so the pixel's
                    // transparency carries over.
                    sourceColor = System.Drawing.Color.FromArgb(sourceAlpha, sourceColor.R, sourceColor.G, sourceColor.B);
                    bm.SetPixel(y, x, sourceColor);
                }
            }
            return bm;
        }

        public static Bitmap ColorToAlpha(Bitmap source) {
            Bitmap bm = new Bitmap(source.Width, source.Height);
            for (int y = 0; y < source.Width; y++) {
                for (int x = 0; x < source.Height; x++) {
                    System.Drawing.Color sourceColor = source.GetPixel(y, x);
                    sourceColor = ColorCalculations.ColorToAlpha(sourceColor, System.Drawing.Color.White);
                    bm.SetPixel(y, x, sourceColor);
                }
            }
            return bm;
        }
    }
}
