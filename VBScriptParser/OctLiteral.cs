/*
 * Parses an octal literal into an int and prints it back in decimal, so the text added to
 * Parameters is the decimal value, not the source. Serialization keeps the int under "value".
 */
using System;
using System.Collections.Generic;
using bsn.GoldParser.Semantic;
using System.Globalization;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable,
    Terminal("OctLiteral")]
    public class OctLiteral : Literals, ISerializable
    {
        private readonly int _value;

        public OctLiteral(string value)
        {
            // Convert.ToInt32 with base 8 accepts only the digits 0 to 7 and throws
            // FormatException on anything else; for example "17" gives 15, which ToString then
            // writes as "15".
            _value = Convert.ToInt32(value, 8);
        }

        public override string ToString()
        {
            return _value.ToString(CultureInfo.InvariantCulture);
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

        public OctLiteral(SerializationInfo info, StreamingContext context):base(info,context)
        {
            _value = info.GetInt32("value");
        }

        public override VBToken FindToken(int id)
        {
            return !IsTokenTheSame(this, id) ? null : this;
        }
    }
}
