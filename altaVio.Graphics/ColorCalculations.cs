/*
 * Holds static colour helpers. Nearest-match lookup in a palette uses squared RGB distance. HSV
 * conversion splits hue into 60° sectors. Hex strings are read and written as six RGB digits with
 * no alpha. A colour temperature becomes a colour by polynomial fits, then sRGB encoding. Further
 * helpers remove a key colour into alpha, brighten by a fixed amount, and convert between kelvin
 * and mired. The methods share no state; the string helpers go through the hex converters.
 */
using System;
using System.Drawing;

namespace altaVio.Graphics
{
    public class ColorCalculations
    {
        /// <summary>
        /// Returns the squared Euclidean distance, with no square root, so it only ranks matches.
        /// Alpha counts only when withAlpha is set. For example, (10,20,30) against (13,24,30)
        /// gives 9+16+0 = 25.
        /// </summary>
        public static int GetDistance(Color current, Color match, bool withAlpha = false)
        {
            var diffA = current.Alpha - match.Alpha;
            var diffR = current.Red - match.Red;
            var diffG = current.Green - match.Green;
            var diffB = current.Blue - match.Blue;

            return (diffR * diffR) + (diffG * diffG) + (diffB * diffB) + (withAlpha ? diffA * diffA : 0);
        }

        /// <summary>
        /// Finds the palette index with the smallest GetDistance, ignoring alpha. On a tie the
        /// first index wins because the test is strict. Null entries are skipped, and -1 comes back
        /// when the map is empty or every entry is null.
        /// </summary>
        public static int FindNearestColor(Color[] map, Color current)
        {
            var bestIndex = -1;
            var bestDiffSquare = Int32.MaxValue;

            for (var index = 0; index < map.Length; index++)
            {
                var color = map[index];

                if (color == null)
                {
                    continue;
                }

                var diffSquare = GetDistance(current, color);

                if (diffSquare < bestDiffSquare)
                {
                    bestIndex = index;
                    bestDiffSquare = diffSquare;
                }
            }

            return bestIndex;
        }

        /// <summary>
        /// Requires at least one non-null entry in map, since the index from FindNearestColor is
        /// used directly.
        /// </summary>
        public static Color GetNearestColor(Color[] map, Color current)
        {
            var index = FindNearestColor(map, current);
            return map[index];
        }

        /// <summary>
        /// Hue comes from GetHue in degrees. Saturation is 1 - min/max, and value is max/255. For
        /// example, (255,128,0) gives saturation 1 and value 1; black gives 0 for both, through the
        /// max == 0 guard.
        /// </summary>
        public static void ColorToHSV(System.Drawing.Color color, out double hue, out double saturation, out double value)
        {
            int max = System.Math.Max(color.R, System.Math.Max(color.G, color.B));
            int min = System.Math.Min(color.R, System.Math.Min(color.G, color.B));

            hue = color.GetHue();
            saturation = (max == 0) ? 0 : 1d - (1d * min / max);
            value = max / 255d;
        }

        public static System.Drawing.Color ColorFromHSV(double hue, double saturation, double value)
        {
            // hi picks one of six 60° hue sectors and f is the position inside it. For example,
            // hue 90 with saturation 1 and value 1 gives hi=1, f=0.5, v=255, p=0 and q=128 (127.5
            // rounded to even), so the result is (128,255,0).
            int hi = Convert.ToInt32(Math.Floor(hue / 60)) % 6;
            double f = hue / 60 - Math.Floor(hue / 60);

            value = value * 255;

            int v = Convert.ToInt32(value);
            int p = Convert.ToInt32(value * (1 - saturation));
            int q = Convert.ToInt32(value * (1 - f * saturation));
            int t = Convert.ToInt32(value * (1 - (1 - f) * saturation));

            if (hi == 0)
            {
                return System.Drawing.Color.FromArgb(255, v, t, p);
            }
            else if (hi == 1)
            {
                return System.Drawing.Color.FromArgb(255, q, v, p);
            }
            else if (hi == 2)
            {
                return System.Drawing.Color.FromArgb(255, p, v, t);
            }
            else if (hi == 3)
            {
                return System.Drawing.Color.FromArgb(255, p, q, v);
            }
            else if (hi == 4)
            {
                return System.Drawing.Color.FromArgb(255, t, p, v);
            }
            else
            {
                return System.Drawing.Color.FromArgb(255, v, p, q);
            }
        }

        /// <summary>
        /// Writes six uppercase hex digits with no '#' and drops alpha, so (255,128,0) becomes
        /// "FF8000".
        /// </summary>
        public static string ConvertColorToRGBHexString(System.Drawing.Color c)
        {
            return c.R.ToString("X2") + c.G.ToString("X2") + c.B.ToString("X2");
        }

        public static System.Drawing.Color ConvertRGBHexStringToColor(string rgbHexString)
        {
            // Every '#' is removed, then the first six digits are read as red, green and blue.
            // Shorter strings or non-hex digits throw. Alpha is always 255.
            if (rgbHexString.StartsWith("#"))
            {
                rgbHexString = rgbHexString.Replace("#", string.Empty);
            }

            int red = Convert.ToInt32(rgbHexString.Substring(0, 2), 16);
            int green = Convert.ToInt32(rgbHexString.Substring(2, 2), 16);
            int blue = Convert.ToInt32(rgbHexString.Substring(4, 2), 16);

            return System.Drawing.Color.FromArgb(255, red, green, blue);
        }

        /// <summary>
        /// Works in thousands of kelvin and fits each channel with a fifth-degree polynomial in
        /// that value. The channels are linear intensities that ColorFloatToByte clamps and
        /// gamma-encodes.
        /// </summary>
        public static System.Drawing.Color ConvertKelvinToRGBColor(double temp)
        {
            float lTemp = (float)(temp / 1000d);
            float lTemp2 = lTemp * lTemp;
            float lTemp3 = lTemp2 * lTemp;
            float lTemp4 = lTemp3 * lTemp;
            float lTemp5 = lTemp4 * lTemp;

            float r;

            if (temp <= 6600)
                r = 1f;
            else
                r = 0.0002889f * lTemp5 - 0.01258f * lTemp4 + 0.2148f * lTemp3 - 1.776f * lTemp2 + 6.907f * lTemp - 8.723f;

            float g;
            if (temp <= 6600)
                g = -0.00004593f * lTemp5 + 0.001424f * lTemp4 - 0.01489f * lTemp3 + 0.0498f * lTemp2 + 0.1669f * lTemp - 0.1653f;
            else
                g = -0.0000001308f * lTemp5 + 0.00001745f * lTemp4 - 0.0009116f * lTemp3 + 0.02348f * lTemp2 - 0.3048f * lTemp + 2.159f;

            float b;
            // At exactly 6600, red and green take the lower branch but blue takes the upper branch
            // (1), because this test is strict.
            if (temp <= 2000)
                b = 0f;
            else if (temp < 6600)
                b = 0.00001764f * lTemp5 + 0.0003575f * lTemp4 - 0.01554f * lTemp3 + 0.1549f * lTemp2 - 0.3682f * lTemp + 0.2386f;
            else
                b = 1;

            return System.Drawing.Color.FromArgb((int)ColorFloatToByte(1), (int)ColorFloatToByte(r), (int)ColorFloatToByte(g), (int)ColorFloatToByte(b));
        }

        /// <summary>
        /// Applies the sRGB transfer curve: a linear segment up to 0.0031308 and a 1/2.4 power
        /// above it, then rounds by adding 0.5. Zero, negatives and NaN give 0, and values of 1 or
        /// more give 255. For example, 0.5 gives 188.
        /// </summary>
        public static byte ColorFloatToByte(float val)
        {
            byte ret;

            if (!(val > 0.0f)) ret = 0;
            else if (val <= 0.0031308) ret = (byte)(255.0f * val * 12.92f + 0.5f);
            else if (val < 1.0f) ret = (byte)(255.0f * (1.055f * (float)Math.Pow(val, 1.0 / 2.4) - 0.055f) + 0.5f);
            else ret = 255;

            return ret;
        }

        /// <summary>
        /// Removes the key colour from src and moves it into transparency. The result keeps as much
        /// alpha as the most-differing channel needs, and its colour is un-blended so that
        /// compositing it over the key colour gives back src.
        /// </summary>
        public static System.Drawing.Color ColorToAlpha(System.Drawing.Color src, System.Drawing.Color color)
        {
            double sa = src.A / 255.0;
            double sr = src.R / 255.0;
            double sg = src.G / 255.0;
            double sb = src.B / 255.0;
            double dr = color.R / 255.0;
            double dg = color.G / 255.0;
            double db = color.B / 255.0;

            double oa = sa;

            double ar, ag, ab;

            // Per-channel alpha is the difference from the key, scaled by the room above or below
            // the key value. A key channel near zero makes the source channel itself the alpha.
            if (dr < 0.0001)
                ar = sr;
            else if (sr > dr)
                ar = (sr - dr) / (1.0 - dr);
            else if (sr < dr)
                ar = (dr - sr) / dr;
            else
                ar = 0.0;

            if (dg < 0.0001)
                ag = sg;
            else if (sg > dg)
                ag = (sg - dg) / (1.0 - dg);
            else if (sg < dg)
                ag = (dg - sg) / dg;
            else
                ag = 0.0;

            if (db < 0.0001)
                ab = sb;
            else if (sb > db)
                ab = (sb - db) / (1.0 - db);
            else if (sb < db)
                ab = (db - sb) / db;
            else
                ab = 0.0;

            if (ar > ag)
                if (ar > ab)
                    sa = ar;
                else
                    sa = ab;
            else if (ag > ab)
                sa = ag;
            else
                sa = ab;

            // Un-blends each channel around the key and scales the new alpha by the source alpha.
            // For example, mid grey (0.5) with a white key gets alpha 0.5 and red (0.5-1)/0.5+1 =
            // 0, so the result is black at half alpha. When src equals the key, alpha stays near 0
            // and the colour is unchanged.
            if (sa >= 0.0001)
            {
                sr = (sr - dr) / sa + dr;
                sg = (sg - dg) / sa + dg;
                sb = (sb - db) / sa + db;
                sa = sa * oa;
            }

            // The casts truncate rather than round.
            return System.Drawing.Color.FromArgb((int)(sa * 255.0), (int)(sr * 255.0), (int)(sg * 255.0), (int)(sb * 255.0));
        }

        public static string GetBrighterColorByAdding(string color, int add)
        {
            try
            {
                // Any parse or conversion error returns the input unchanged. On success the output
                // is uppercase with no '#'.
                return ConvertColorToRGBHexString(GetBrighterColorByAdding(ConvertRGBHexStringToColor(color), add));
            }
            catch
            {
                return color;
            }
        }

        public static System.Drawing.Color GetBrighterColorByAdding(System.Drawing.Color color, int add)
        {
            try
            {
                // Channels are capped only at 255. A negative add that drives a channel below 0
                // makes FromArgb throw, and the catch then returns the original colour.
                var r = color.R + add;
                if (r > 255) r = 255;

                var g = color.G + add;
                if (g > 255) g = 255;

                var b = color.B + add;
                if (b > 255) b = 255;

                return System.Drawing.Color.FromArgb(color.A, r, g, b);
            }
            catch
            {
                return color;
            }
        }

        public static int KelvinToMired(int kelvin)
        {
            // Integer division truncates, so 6500 K gives 153. Zero throws DivideByZeroException.
            return 1000000 / kelvin;
        }

        public static int MiredToKelvin(int mired)
        {
            // Converts with integer division and then rounds to the nearest hundred kelvin. For
            // example, 153 gives 1000000/153 = 6535, then 65.35 rounds to 65, giving 6500.
            return (int) (Math.Round(((1000000/mired)/100.0), 0)*100);
        }
    }
}
