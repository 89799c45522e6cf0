/*
 * Helpers for wire IO items. GetXPos and GetYPos place the values 1 to 4 on a two-by-two grid. A
 * pair of switches converts between the IO-type enum and its text prefix, and the two switches
 * must list the same strings.
 */
namespace GarsaVex.Helper
{
    using GarsaVex.DataStructure;

    public class altaVioWireHelper
    {
        /// <summary>
        /// Gives the column in a two-by-two grid: 1 and 3 give 0, and 2 and 4 give 1. Any other
        /// value gives 0.
        /// </summary>
        public static int GetXPos(int value)
        {
            switch (value)
            {
                case 1:
                    return 0;
                case 2:
                    return 1;
                case 3:
                    return 0;
                case 4:
                    return 1;
                default:
                    return 0;
            }
        }

        /// <summary>
        /// Gives the row: 1 and 2 give 0, and 3 and 4 give 1. Combined with GetXPos, value 4 maps
        /// to (1, 1). Any value outside 1 to 4 maps to (0, 0), the same cell as 1.
        /// </summary>
        public static int GetYPos(int value)
        {
            switch (value)
            {
                case 1:
                    return 0;
                case 2:
                    return 0;
                case 3:
                    return 1;
                case 4:
                    return 1;
                default:
                    return 0;
            }
        }

        /// <summary>
        /// Prefix strings must stay distinct and must match the cases in
        /// ConvertPrefixLetterToETypaltaVioWireIo, or a round trip loses the type. Several start
        /// with "TS", so callers need exact matching, not prefix matching.
        /// </summary>
        public static string ConvertETypaltaVioWireIoToPrefixLetter(ETypaltaVioWireIO typGarmefenIo)
        {
            switch (typGarmefenIo)
            {
                case ETypaltaVioWireIO.Relay:
                    return "RE";
                case ETypaltaVioWireIO.Shutter:
                    return "SH";
                case ETypaltaVioWireIO.Director:
                    return "DIV1";
                case ETypaltaVioWireIO.SensorMeteo:
                    return "DI";
                case ETypaltaVioWireIO.SensorAlarm:
                    return "AL";
                case ETypaltaVioWireIO.SwitchInput:
                    return "TS";
                case ETypaltaVioWireIO.SwitchIcon:
                    return "TSSI";
                case ETypaltaVioWireIO.Function:
                    return "TSFU";
                case ETypaltaVioWireIO.Scene:
                    return "TSSZ";
                case ETypaltaVioWireIO.SwitchSetPoint:
                    return "TSV1";
                case ETypaltaVioWireIO.SwitchTemperature:
                    return "TSVT";
                case ETypaltaVioWireIO.SwitchHumidity:
                    return "TSVH";
                case ETypaltaVioWireIO.SwitchLuminosity:
                    return "TSVL";
                // Unbekannt and any value without its own case both give "U", which the reverse
                // method maps back to Unbekannt.
                case ETypaltaVioWireIO.Unbekannt:
                default:
                    return "U";
            }
        }

        public static ETypaltaVioWireIO ConvertPrefixLetterToETypaltaVioWireIo(string prefixLetter)
        {
            if (string.IsNullOrWhiteSpace(prefixLetter))
                return ETypaltaVioWireIO.Unbekannt;
            // Trimming and upper-casing make " tssi " match SwitchIcon. Each case compares the
            // whole string, so "TSSI" never lands in the "TS" case here.
            prefixLetter = prefixLetter.Trim().ToUpper();
            switch (prefixLetter)
            {
                case "RE":
                    return ETypaltaVioWireIO.Relay;
                case "SH":
                    return ETypaltaVioWireIO.Shutter;
                case "DIV1":
                    return ETypaltaVioWireIO.Director;
                case "DI":
                    return ETypaltaVioWireIO.SensorMeteo;
                case "AL":
                    return ETypaltaVioWireIO.SensorAlarm;
                case "TS":
                    return ETypaltaVioWireIO.SwitchInput;
                case "TSSI":
                    return ETypaltaVioWireIO.SwitchIcon;
                case "TSFU":
                    return ETypaltaVioWireIO.Function;
                case "TSSZ":
                    return ETypaltaVioWireIO.Scene;
                case "TSV1":
                    return ETypaltaVioWireIO.SwitchSetPoint;
                case "TSVT":
                    return ETypaltaVioWireIO.SwitchTemperature;
                case "TSVH":
                    return ETypaltaVioWireIO.SwitchHumidity;
                case "TSVL":
                    return ETypaltaVioWireIO.SwitchLuminosity;
                // The explicit "U" case returns the same value as the default. It documents that
                // "U" is the written form of Unbekannt.
                case "U":
                    return ETypaltaVioWireIO.Unbekannt;
                default:
                    return ETypaltaVioWireIO.Unbekannt;
            }
        }
    }
}
