/*
 * Represents the logical keywords And, Or and Xor as leaf tokens whose text is kept in Value, and
 * the Terminal attributes let the GOLD semantic processor build one for each such terminal. It
 * adds nothing to semantic checks, serializes its text after the base data, and FindToken matches
 * only its own Id.
 */
using System;
using System.Collections.Generic;

using bsn.GoldParser.Semantic;

using VBScriptParser;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    [Terminal("And")]
    [Terminal("Or")]
    [Terminal("Xor")]
    public class AndOrXorStmt : Statement, ISerializable
    {
        public string Value { get; set; }

        public AndOrXorStmt(string value)
        {
            Value = value;
        }

        /// <summary>
        /// Pads the keyword with spaces so that concatenated expression text stays readable, e.g.
        /// "a" + " And " + "b".
        /// </summary>
        public override string ToString()
        {
            return " " + Value + " ";
        }

        /// <summary>
        /// Returning null makes CheckResult.AggregateResult skip this token entirely.
        /// </summary>
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            return null;
        }

        #region ISerializable Members

        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("Value", Value);
        }

        public AndOrXorStmt(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            Value = info.GetString("Value");
        }

        #endregion

        public override VBToken FindToken(int id)
        {
            if (!IsTokenTheSame(this, id))
            {
                return null;
            }
            return this;
        }
    }
}
