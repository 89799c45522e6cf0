/*
 * Static predicates report whether a string can be read as a given kind of value, mostly through
 * the framework's TryParse methods, with some overloads also returning the parsed value. IP and
 * MAC checks are passed to helper classes, while phone numbers and e-mail addresses are tested
 * with regular expressions.
 */
using HouseBaseData.Helper.Extensions;
using System;
using System.Text.RegularExpressions;

namespace HouseBaseData.Helper
{
    public class TypeChecker
    {
        public static bool IsGuid(string entry)
        {
            return Guid.TryParse(entry, out var output);
        }

        public static bool IsGuid(string entry, out Guid guidOutput)
        {
            guidOutput = Guid.Empty;
            return Guid.TryParse(entry, out guidOutput);
        }

        public static bool IsInt(string entry)
        {
            return int.TryParse(entry, out var output);
        }

        public static bool IsFloat(string entry)
        {
            return float.TryParse(entry, out var output);
        }

        public static bool IsDouble(string entry)
        {
            return double.TryParse(entry, out var output);
        }

        public static bool IsDouble(string entry, out double output)
        {
            return double.TryParse(entry, out output);
        }

        public static bool IsDecimal(string entry)
        {
            return decimal.TryParse(entry, out var output);
        }

        public static bool IsDecimal(string entry, out decimal output)
        {
            return decimal.TryParse(entry, out output);
        }

        /// <summary>
        /// A blank or whitespace format falls back to culture-sensitive parsing with the current
        /// culture; any other format must match exactly under the invariant culture.
        /// </summary>
        public static bool IsDateTime(string entry, string exactFormat = "")
        {
            if(string.IsNullOrWhiteSpace(exactFormat))
                return DateTime.TryParse(entry, out var output);

            return DateTime.TryParseExact(entry, exactFormat, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, out var _);
        }

        public static bool Isbool(string entry)
        {
            return bool.TryParse(entry, out var output);
        }

        public static bool IsIPv4(string entry)
        {
            return IPAddressExtended.IpV4IsValid(entry);
        }

        public static bool IsMacAddress(string entry)
        {
            return PhysicalAddressExtended.MacIsValid(entry);
        }

        public static bool IsPhoneNumber(string entry)
        {
            // An entry passes if either pattern matches. The first takes digits, underscores,
            // hyphens and brackets but no spaces, and also accepts an empty string. The second
            // allows spaces, so "+49(30)123 456" passes only through it.
            var r1 = new Regex(@"^(\(?\+?[0-9]*\)?)?[0-9_\-\(\)]*$");
            var r2 = new Regex(@"^(\+[1-9][0-9]*(\([0-9]*\)|-[0-9]*-))?[0]?[1-9][0-9\- ]*$");
            return r1.IsMatch(entry) || r2.IsMatch(entry);
        }

        public static bool IsEmail(string entry)
        {
            var r1 = new Regex(@"^([\w\.\-]+)@([\w\-]+)((\.(\w){2,})+)$");
            return r1.IsMatch(entry);
        }

        public static bool IsUri(string entry)
        {
            return (Uri.TryCreate(entry, UriKind.Absolute, out var uriResult)) && (uriResult.Scheme == Uri.UriSchemeHttp || uriResult.Scheme == Uri.UriSchemeHttps);
        }
    }
    
}
