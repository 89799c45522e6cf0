/*
 * Holds an integer literal as a double that AddElement can replace in place, which is why the
 * field is not readonly. ToString, the semantic check and serialization all read the current
 * value.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable,Terminal("IntLiteral")]
    public class IntLiteral : Literals, ISerializable
    {
        private double _value;

        public IntLiteral(string value)
        {
            // double.TryParse uses the current culture and sets _value to 0 when the text does not
            // parse, without throwing.
            double.TryParse(value, out _value);
        }

        public override string ToString()
        {
            return _value.ToString(CultureInfo.InvariantCulture);
        }

        public override void AddElement(VBToken followToken, VBToken addToken)
        {
            // Replaces the value only when followToken's text parses to within 0.05 of it: with
            // _value 3, followToken "3" and addToken "7", the value becomes 7. Token text that is
            // not a number makes double.Parse throw.
            if (Math.Abs(double.Parse(followToken.ToString()) - _value) < 0.05)
            {
                _value = double.Parse(addToken.ToString());
            }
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

        public IntLiteral(SerializationInfo info, StreamingContext context):base(info,context)
        {
            _value = info.GetDouble("value");
        }

        public override VBToken FindToken(int id)
        {
            return !IsTokenTheSame(this, id) ? null : this;
        }
    }
}
