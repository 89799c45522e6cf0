/*
 * Maps a datapoint type string to a DptBase instance. The text may look like DPST-9-1, like a
 * dotted pair such as 9.1, or be a bare main number. It is reduced to an integer main and sub,
 * then matched against the implemented main types 1, 5 and 9. An unlisted sub number falls back to
 * that main type's generic class.
 */
using System;
using System.Linq;

namespace EibDevice.DPT;

public class DptFactory
{
    public static DptBase GetDptClass(string dpt)
    {
        // DPST-9-1 becomes 9.1: the prefix is dropped and the remaining dash is turned into a dot.
        if (dpt.Contains("DPST-"))
            dpt = dpt.Replace("DPST-", "").Replace("-", ".");

        int dptMain;
        int dptSub;

        if (dpt.Contains('.'))
        {
            // Only the first two parts are read, so 9.1.5 parses as 9.1, and 5.010 parses sub as
            // 10.
            string[] splittedDpt = dpt.Split('.');
            if (!int.TryParse(splittedDpt[0], out dptMain))
                throw new EibDptException($"[{nameof(DptFactory)}] dptMain is not an int: " + dpt);

            if (!int.TryParse(splittedDpt[1], out dptSub))
                throw new EibDptException($"[{nameof(DptFactory)}] dptSub is not an int: " + dpt);
        }
        else
        {
            if (!int.TryParse(dpt, out dptMain))
                throw new EibDptException($"[{nameof(DptFactory)}] dptMain is not an int: " + dpt);

            // A bare number such as 5 gets sub 0, which no case lists, so it yields the generic
            // class of its main type.
            dptSub = 0;
        }

        switch (dptMain)
        {
            case 1:
                switch (dptSub)
                {
                    case 1:
                        return new Dpt1_001_Switch();

                    case 2:
                        return new Dpt1_002_Bool();

                    default:
                        return new Dpt1_1Bit();
                }

            case 5:
                switch (dptSub)
                {
                    case 1:
                        return new Dpt5_001_Percent();

                    case 3:
                        return new Dpt5_003_Degree();

                    case 4:
                        return new Dpt5_004_PercentU8();

                    case 5:
                        return new Dpt5_005_DecimalFactor();

                    case 6:
                        return new Dpt5_006_Tariff();

                    case 10:
                        return new Dpt5_010_CounterPulses();

                    case 100:
                        return new Dpt5_100_FanSpeed();

                    default:
                        return new Dpt5_1ByteUnsigned();
                }

            case 9:
                switch (dptSub)
                {
                    default:
                        return new Dpt9_2ByteFloat();

                    case 1:
                        return new Dpt9_001_Temperature();
                }

            default:
                // Any main number other than 1, 5 or 9 ends here, whatever the sub.
                throw new EibDptException($"{nameof(GetDptClass)}() dptMain is not implemented");
        }
    }
}
