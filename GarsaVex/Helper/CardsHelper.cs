/*
 * Converts between the card-type enum and two text forms. The first is a comma-separated list of
 * enum names for whole card arrays. The second is a short prefix for each card. The prefixes are
 * used to build addresses such as "A.01.", to check whether an address belongs to a local card,
 * and to give the channel count of each card type. The prefix and reverse switches must stay in
 * step, or a type will not survive a round trip.
 */
namespace GarsaVex.Helper
{
    using System.Collections.Generic;
    using System.Linq;
    using GarsaVex.DataStructure;

    public class CardsHelper
    {
        /// <summary>
        /// Appends each enum name followed by a comma, then trims the trailing comma. For example,
        /// [Di8Karte, Do4Karte] gives "Di8Karte,Do4Karte", and an empty array gives an empty
        /// string.
        /// </summary>
        public static string ConvertToString(ETypKarte[] cards)
        {
            string res = string.Empty;
            foreach (ETypKarte typKarte in cards)
            {
                res += typKarte.ToString() + ",";
            }
            return res.TrimEnd(',');
        }

        /// <summary>
        /// This is the inverse of ConvertToString. A null or empty string gives an empty array.
        /// </summary>
        public static ETypKarte[] ConvertFromString(string cards)
        {
            IList<ETypKarte> res = new List<ETypKarte>();
            if (string.IsNullOrEmpty(cards))
                return res.ToArray();
            string[] stringCards = cards.Split(',');
            foreach (string stringCard in stringCards)
            {
                // The parse ignores case. A token that does not parse becomes Unbekannt instead of
                // being dropped, so the result has as many items as the string has comma-separated
                // parts.
                if (!System.Enum.TryParse(stringCard, true, out ETypKarte typKarte))
                    typKarte = ETypKarte.Unbekannt;
                res.Add(typKarte);
            }
            return res.ToArray();
        }

        /// <summary>
        /// Card types not listed here, such as Di2Karte or Di4Karte, give "U". The reverse method
        /// maps "U" to Unbekannt, so those types do not survive a round trip.
        /// </summary>
        public static string ConvertETypKarteToPrefixLetter(ETypKarte typKarte)
        {
            switch (typKarte)
            {
                case ETypKarte.Di8Karte:
                    return "A";
                case ETypKarte.Di16Karte:
                    return "T";
                case ETypKarte.Do4Karte:
                    return "H";
                case ETypKarte.Do8Karte:
                    return "R";
                case ETypKarte.Do16Karte:
                    return "S";
                case ETypKarte.Ai463Karte:
                    return "M";
                case ETypKarte.Ao559Karte:
                    return "D";
                case ETypKarte.Dali647Karte:
                    return "DALI";
                case ETypKarte.SerialaltaVioWireKarte:
                    return "WIRE";

                case ETypKarte.Serial652GarmefenKarte:
                    return "MODB";

                case ETypKarte.MBusKarte:
                    return "MBUS";

                case ETypKarte.SerialWetterStation:
                    return "WS";

                default:
                    return "U";
            }
        }

        public static ETypKarte ConvertPrefixLetterToETypKarte(string prefixLetter)
        {
            if (string.IsNullOrWhiteSpace(prefixLetter))
                return ETypKarte.Unbekannt;
            // Trimming and upper-casing make the lookup ignore case and surrounding spaces, so "
            // dali " matches "DALI".
            prefixLetter = prefixLetter.Trim().ToUpper();
            switch (prefixLetter)
            {
                case "A":
                    return ETypKarte.Di8Karte;
                case "T":
                    return ETypKarte.Di16Karte;
                case "H":
                    return ETypKarte.Do4Karte;
                case "R":
                    return ETypKarte.Do8Karte;
                case "S":
                    return ETypKarte.Do16Karte;
                case "M":
                    return ETypKarte.Ai463Karte;
                case "D":
                    return ETypKarte.Ao559Karte;
                case "DALI":
                    return ETypKarte.Dali647Karte;
                case "WIRE":
                    return ETypKarte.SerialaltaVioWireKarte;
                case "MODB":
                    return ETypKarte.Serial652GarmefenKarte;
                case "MBUS":
                    return ETypKarte.MBusKarte;
                case "WS":
                    return ETypKarte.SerialWetterStation;

                default:
                    return ETypKarte.Unbekannt;
            }
        }

        /// <summary>
        /// The first test accepts the single-letter prefixes. The second test rejects the longer
        /// prefixes that share a first letter with them. For example, "D.01." passes, while
        /// "DALI.01." and "MBUS.01." fail. "WIRE" already fails the first test, and a null address
        /// throws.
        /// </summary>
        public static bool IsLocalDevice(string address)
        {
            string addr = address.Trim().ToUpper();
            return (addr.StartsWith("A") || addr.StartsWith("T") || addr.StartsWith("H") || addr.StartsWith("R") || addr.StartsWith("S") || addr.StartsWith("M") || addr.StartsWith("D")) &&
                    (!addr.StartsWith("DALI") && !addr.StartsWith("MODB") && !addr.StartsWith("MBUS") && !addr.StartsWith("WS"));
        }

        /// <summary>
        /// Returns the channel count for each card type. The DALI, MBus, serial and weather-station
        /// cases, and every unlisted type, leave the counter at 0.
        /// </summary>
        public static int GetNumberOfDevices(ETypKarte typeOfCard)
        {
            int counter = 0;

            switch (typeOfCard)
            {
                case ETypKarte.Di2Karte:
                case ETypKarte.Do2Karte:
                    counter = 2;

                    break;

                case ETypKarte.Di4Karte:
                case ETypKarte.Do4Karte:
                case ETypKarte.Ai463Karte:
                case ETypKarte.Ao559Karte:
                    counter = 4;

                    break;

                case ETypKarte.Di8Karte:
                case ETypKarte.Do8Karte:
                    counter = 8;

                    break;

                case ETypKarte.Di16Karte:
                case ETypKarte.Do16Karte:
                    counter = 16;

                    break;

                case ETypKarte.Dali647Karte:
                case ETypKarte.MBusKarte:
                    break;

                case ETypKarte.Serial652GarmefenKarte:
                    break;
                case ETypKarte.SerialWetterStation:
                    break;
            }

            return counter;
        }

        /// <summary>
        /// Builds "&lt;prefix&gt;.&lt;nn&gt;.", where nn is the 1-based occurrence of this card's
        /// type among the cards up to and including index. For example, [Di8Karte, Do8Karte,
        /// Di8Karte] with index 2 gives id 2 and returns "A.02.".
        /// </summary>
        public static string GetAddressPrefixOfCard(ETypKarte[] cards, int index)
        {
            try
            {
                ETypKarte card = cards[index];
                int id = 0;

                // The loop stops at index, so later cards of the same type do not raise the
                // number.
                for (int i = 0; i < cards.Length; i++)
                {
                    if (cards[i] == card)
                        id++;
                    if (i == index)
                        break;
                }

                return ConvertETypKarteToPrefixLetter(card) + "." + id.ToString("00") + ".";
            }
            catch (System.Exception)
            {
            }

            // Any exception in the block, such as a null array or an index out of range, ends here
            // and returns "Error.".
            return "Error.";
        }
    }
}
