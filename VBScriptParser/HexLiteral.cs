/*
 * Turns a VBScript hex literal into a 32-bit int and rebuilds the literal from that number when
 * printed, so the text added to Parameters is a normalized form rather than the source.
 * Serialization stores the int under "value".
 */
using System;
using System.Collections.Generic;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;
using System.Globalization;

namespace VBScriptParser.ParserLogic
{
    [Serializable,
    Terminal("HexLiteral")]
    public class HexLiteral : Literals, ISerializable
    {
        private readonly int _value;

        public HexLiteral(string value)
        {
            // Parses the hex digits after the optional "&H" prefix, ignoring a trailing "&".
            string digits = value.StartsWith("&H", StringComparison.OrdinalIgnoreCase) ? value.Substring(2) : value;
            // Worked example: "&hff&" gives digits "ff&", trimmed to "ff", parsed as 255.
            // NumberStyles.HexNumber reads up to eight digits as a raw bit pattern, so
            // "&HFFFFFFFF" becomes -1 and prints back as "&HFFFFFFFF"; more significant digits
            // throw OverflowException.
            _value = int.Parse(digits.TrimEnd('&'), NumberStyles.HexNumber, CultureInfo.InvariantCulture);
        }

        public override string ToString()
        {
            // Writes the value back in uppercase hex with the "&H" prefix, e.g. 255 becomes "&HFF".
            return "&H" + _value.ToString("X");
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            Parameters.Add(ToString());
            return null;
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("value", _value);
        }

        public HexLiteral(SerializationInfo info, StreamingContext context):base(info,context)
        {
            _value = info.GetInt32("value");
        }

        public override VBToken FindToken(int id)
        {
            return !IsTokenTheSame(this, id) ? null : this;
        }
    }
}
