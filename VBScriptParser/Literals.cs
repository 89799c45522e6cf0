/*
 * Base for literal expression nodes: its semantic check adds the literal's text to Parameters and
 * returns null, and token lookup matches only the node itself, since a literal holds no child
 * tokens.
 */
using System.Collections.Generic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [System.Serializable]
    public abstract class Literals : Expression
    {
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            Parameters.Add(ToString());
            return null;
        }

        public Literals() { }

        public Literals(SerializationInfo info, StreamingContext context)
            : base(info, context) { }


        #region Overrrides of VBToken

        public override VBToken FindToken(int id)
        {
            if (!IsTokenTheSame(this, id))
                return null;

            return this;
        }

        #endregion
    }
}
