/*
 * Node for a line break that keeps the text it was given in LineBreak. It adds nothing to semantic
 * checks, matches only its own id in FindToken, and serializes LineBreak under its own name.
 */
using bsn.GoldParser.Semantic;
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class Newline : VBToken, ISerializable
    {
        public string LineBreak { get; set; }

        [Rule("<NL> ::= ~NewLine ~<NL>")]
        public Newline(string newline)
        {
            LineBreak = newline;
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            // Returning null means a line break never contributes a check result.
            return null;
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("LineBreak",LineBreak);
        }

        public Newline(SerializationInfo info, StreamingContext context):base(info,context)
        {
            LineBreak = info.GetString("LineBreak");
        }

        public override VBToken FindToken(int id)
        {
            // A Newline has no children, so only its own id can match.
            return !IsTokenTheSame(this, id) ? null : this;
        }
    }
}
