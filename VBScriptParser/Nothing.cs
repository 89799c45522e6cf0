/*
 * Represents the keywords Nothing, Null and Empty as a literal that keeps the keyword's text.
 * Unlike the boolean and numeric literals, its semantic check adds nothing to Parameters and
 * simply returns null.
 */
using bsn.GoldParser.Semantic;
using System.Collections.Generic;
using System;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class Nothing : Literals, ISerializable
    {
        public readonly string _value;

        [Rule("<Nothing>  ::= Nothing")]
        [Rule("<Nothing>  ::= Null")]
        [Rule("<Nothing>  ::= Empty")]
        public Nothing(KeywordToken value)
        {
            // A null keyword leaves _value null, and ToString then returns null too.
            _value = value?.ToString();
        }

        public override string ToString()
        {
            return _value;
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            return null;
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("value", _value);
        }

        public Nothing(SerializationInfo info, StreamingContext context):base(info,context)
        {
            // GetString restores the keyword text, including a null one.
            _value = info.GetString("value");
        }

        public override VBToken FindToken(int id)
        {
            return !IsTokenTheSame(this, id) ? null : this;
        }
    }
}
