/*
 * Holds a VBScript True or False keyword as a bool, built from either grammar rule, and writes it
 * back as "True" or "False". Its semantic check adds that text to the inherited Parameters list,
 * and it round-trips through ISerializable under the key "value".
 */
using System;
using System.Collections.Generic;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class BoolLiteral : Literals, ISerializable
    {
        private readonly bool _value;

        [Rule("<BoolLiteral>  ::= True")]
        [Rule("<BoolLiteral>  ::= False")]
        public BoolLiteral(KeywordToken value)
        {
            // bool.Parse ignores case and throws FormatException on any text other than true or
            // false, so the keyword text must be one of those two words.
            _value = bool.Parse(value.ToString());
        }

        public override string ToString()
        {
            return _value.ToString();
        }
        
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            // Records the literal's text and returns null, so the literal adds no check result of
            // its own.
            Parameters.Add(ToString());
            return null;
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("value", _value);
        }

        public BoolLiteral(SerializationInfo info, StreamingContext context):base(info,context)
        {
            _value = info.GetBoolean("value");
        }

        public override VBToken FindToken(int id)
        {
            return !IsTokenTheSame(this, id) ? null : this;
        }
    }
}
