/*
 * Parses a floating-point literal into a double once, at construction, and from then on works only
 * with the number. ToString formats it with the invariant culture, so the text that reaches
 * Parameters can differ from the source; serialization keeps the double under "value".
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable,Terminal("FloatLiteral")]
    public class FloatLiteral : Literals, ISerializable
    {
        private readonly double _value;

        public FloatLiteral(string value)
        {
            // double.Parse throws on text that does not parse and reads it with the invariant
            // culture.
            _value = double.Parse(value, CultureInfo.InvariantCulture);
        }

        public override string ToString()
        {
            // The text is rebuilt from the number, so for example source "1.50" is written as
            // "1.5" and "1E3" as "1000".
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

        public FloatLiteral(SerializationInfo info, StreamingContext context):base(info,context)
        {
            _value = info.GetDouble("value");
        }

        public override VBToken FindToken(int id)
        {
            return !IsTokenTheSame(this, id) ? null : this;
        }
    }
}
