using System;
using System.Collections.Generic;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    /// <summary>
    /// Terminal node for hexadecimal literals.
    /// </summary>
    [Serializable,
    Terminal("HexLiteral")]
    public class HexLiteral : Literals, ISerializable
    {
        private readonly int _value;

        public HexLiteral(string value)
        {
            // Parses as decimal text, so the token value must already be in decimal digits; digits
            // A to F make it throw.
            _value = int.Parse(value);
        }

        public override string ToString()
        {
            // Writes the value back in uppercase hex without a prefix, e.g. 255 becomes "FF".
            return _value.ToString("X");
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
