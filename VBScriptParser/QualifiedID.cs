/*
 * A dotted name segment that wraps the ID parsed for it and reads as that ID's text. Its semantic
 * check adds the name to the inherited Keywords list before running the base check. FindToken
 * looks at itself, then the wrapped ID, then inside it.
 */
using System;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class QualifiedID : ID, ISerializable
    {
        private readonly ID _id;

        /// <summary>
        /// One constructor serves all three rules; in each, the trailing &lt;QualifiedIDTail&gt; is
        /// marked with a tilde and is not passed in, so only the leading segment is kept.
        /// </summary>
        [Rule("<QualifiedID>     ::= IDDot ~<QualifiedIDTail>")]
        [Rule("<QualifiedID>     ::= DotIDDot ~<QualifiedIDTail>")]
        [Rule("<QualifiedIDTail> ::= IDDot ~<QualifiedIDTail>")]
        public QualifiedID(ID id)
        {
            _id = id;
        }

         public override string ToString()
        {
            return _id.ToString();
        }
 
        public override CheckResult CheckSemantic(System.Collections.Generic.List<string> whiteList, System.Collections.Generic.List<string> blackList)
        {
            var result = new CheckResult();
            // The name is added to Keywords before the base check runs, and this method adds no
            // result of its own.
            Keywords.Add(_id.ToString());
            return result.AggregateResult(base.CheckSemantic(whiteList, blackList));
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("_id", _id);
        }

        public QualifiedID(SerializationInfo info, StreamingContext context):base(info,context)
        {
            _id = info.GetValue("_id", typeof (ID)) as ID;
        }

        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id))
            {
                return this;
            }
            if (IsTokenTheSame(_id, id))
            {
                return _id;
            }

            return _id?.FindToken(id) ?? null;
        }
    }
}
