/*
 * Two pairs of converters between weather-station enums and their text prefixes. One pair handles
 * the station type (Meteo or Alarm) and the other the measured subtype. The forward methods write
 * mixed-case names, and the reverse methods trim and upper-case their input, so matching ignores
 * case. Unrecognised values fall back to "U" or to Unknown.
 */
namespace GarsaVex.Helper
{
    using GarsaVex.DataStructure;

    internal class WeatherStationHelper
    {
        /// <summary>
        /// Unlisted types give "U". The reverse method has no "U" case, but its default returns
        /// Unknown, so the round trip still holds.
        /// </summary>
        public static string ConvertETypeWsToPrefixLetter(ETypeWs typWs)
        {
            switch (typWs)
            {
                case ETypeWs.Meteo:
                    return "Meteo";
                case ETypeWs.Alarm:
                    return "Alarm";
                default:
                    return "U";
            }
        }

        public static ETypeWs ConvertPrefixLetterToETypeWs(string prefixLetter)
        {
            if (string.IsNullOrWhiteSpace(prefixLetter))
                return ETypeWs.Unknown;
            // After this step, "meteo", " Meteo " and "METEO" all reach the same case.
            prefixLetter = prefixLetter.Trim().ToUpper();
            switch (prefixLetter)
            {
                case "METEO":
                    return ETypeWs.Meteo;
                case "ALARM":
                    return ETypeWs.Alarm;
                default:
                    return ETypeWs.Unknown;
            }
        }

        /// <summary>
        /// Unknown and every unlisted subtype both give "U".
        /// </summary>
        public static string ConvertESubTypeWsToPrefixLetter(ESubTypeWs subTypWs)
        {
            switch (subTypWs)
            {
                case ESubTypeWs.OutsideTemp:
                    return "OutsideTemp";
                case ESubTypeWs.LumSouth:
                    return "LumSouth";
                case ESubTypeWs.LumWest:
                    return "LumWest";
                case ESubTypeWs.LumEast:
                    return "LumEast";
                case ESubTypeWs.LumTwilight:
                    return "LumTwilight";
                case ESubTypeWs.Wind:
                    return "Wind";
                case ESubTypeWs.Rain:
                    return "Rain";
                case ESubTypeWs.Unknown:
                    return "U";
                default:
                    return "U";
            }
        }

        public static ESubTypeWs ConvertPrefixLetterToESubTypeWs(string prefixLetter)
        {
            if (string.IsNullOrWhiteSpace(prefixLetter))
                return ESubTypeWs.Unknown;
            // For example, " lumSouth " becomes "LUMSOUTH" and maps to LumSouth. An empty or
            // whitespace-only string returns Unknown before this step.
            prefixLetter = prefixLetter.Trim().ToUpper();
            switch (prefixLetter)
            {
                case "OUTSIDETEMP":
                    return ESubTypeWs.OutsideTemp;
                case "LUMSOUTH":
                    return ESubTypeWs.LumSouth;
                case "LUMWEST":
                    return ESubTypeWs.LumWest;
                case "LUMEAST":
                    return ESubTypeWs.LumEast;
                case "LUMTWILIGHT":
                    return ESubTypeWs.LumTwilight;
                case "WIND":
                    return ESubTypeWs.Wind;
                case "RAIN":
                    return ESubTypeWs.Rain;
                default:
                    return ESubTypeWs.Unknown;
            }
        }
    }
}
