/*
 * Keeps a date literal exactly as the tokenizer matched it, as raw text that is never parsed into
 * a DateTime. ToString returns that text unchanged, the semantic check adds it to Parameters, and
 * serialization stores it under "value".
 */
using System;
using System.Collections.Generic;
using System.Text;
using bsn.GoldParser.Semantic;
using System.Globalization;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable,Terminal("DateLiteral")]
    public class DateLiteral : Literals, ISerializable
    {
        private readonly string _value;

        public DateLiteral(string value)
        {
            _value = value;
        }

        public override string ToString()
        {
            // String.ToString with a format provider returns the same string, so the culture has
            // no effect here and no date is validated.
            return _value.ToString(CultureInfo.InvariantCulture);
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            // Records the raw text and returns null, adding no check result.
            Parameters.Add(ToString());
            return null;
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("value", _value);
        }

        public DateLiteral(SerializationInfo info, StreamingContext context):base(info,context)
        {
            _value = info.GetString("value");
        }

        public override VBToken FindToken(int id)
        {
            return !IsTokenTheSame(this, id) ? null : this;
        }
    }
}
