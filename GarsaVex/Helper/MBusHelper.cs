/*
 * Maps M-Bus IO types to text prefixes and back. The forward map writes mixed case ("Meteo",
 * "Meter"), and the reverse upper-cases its input before matching, so both spellings round-trip.
 * Anything else gives "U" going forward and Unbekannt going back.
 */
using System;

namespace GarsaVex.Helper
{
    using DataStructure;

    internal class MBusHelper
    {
        public static string ConvertETypMBusIoToPrefixLetter(ETypMBusIO typMBusIo)
        {
            switch (typMBusIo)
            {
                case ETypMBusIO.Meteo:
                    return "Meteo";
                case ETypMBusIO.Meter:
                    return "Meter";
                default:
                    return "U";
            }
        }


        public static ETypMBusIO ConvertPrefixLetterToETypMBusIo(string prefixLetter)
        {
            if (string.IsNullOrWhiteSpace(prefixLetter))
                return ETypMBusIO.Unbekannt;
            prefixLetter = prefixLetter.Trim().ToUpper();
            switch (prefixLetter)
            {
                case "METEO":
                    return ETypMBusIO.Meteo;
                case "METER":
                    return ETypMBusIO.Meter;
                default:
                    return ETypMBusIO.Unbekannt;
            }
        }
    }
}
