using System;

namespace HouseBaseData.Helper
{
    public class VersionHelper
    {
        /// <summary>
        /// Converts a dotted version string into a comparable number; each part takes five digits,
        /// a "beta" or "rc" prefix lowers the value so that beta &lt; rc &lt; release.
        /// </summary>
        public static long ConvertToComparableVersion(string s)
        {
            if(string.IsNullOrEmpty(s))
                return 0;
            long outVal = 0;
            try
            {
                var next = s.Split('.');
                for(int i = 0; i < next.Length; i++)
                {
                    // Part i is weighted by 10^((3-i)*5): "1.2.3" gives 1,000,020,000,300,000, and
                    // "1.0.beta1" gives 10^15 - 2,000,000,000 + 100,000, below "1.0.0" at 10^15.
                    if (next[i].ToLower().StartsWith("beta"))
                    {
                        outVal += -20000 * (long)Math.Pow(10, ((3 - i) * 5));
                        next[i] = next[i].Substring(4);
                    }
                    if (next[i].ToLower().StartsWith("rc"))
                    {
                        outVal += -10000 * (long)Math.Pow(10, ((3 - i) * 5));
                        next[i] = next[i].Substring(2);
                    }

                    // A part with no number after the prefix adds nothing.
                    if (int.TryParse(next[i], out var val))
                    {
                        outVal += val * (long)Math.Pow(10, ((3 - i) * 5));
                    }
                }
            }
            catch 
            {
            }
            return outVal;
        }
    }
}
