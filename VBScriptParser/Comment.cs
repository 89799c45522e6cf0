/*
 * Stores the text of a VBScript comment. The Terminal attributes map the parser's comment-line,
 * Rem and chain-comment terminals to this type. The Rule constructor builds a block statement by
 * copying the rendered text of that terminal. ToString guarantees a comment marker at the front
 * and a newline at the end, and FindToken matches only the node itself.
 */
using System;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    /// <summary>
    /// CommLine
    /// </summary>
    [Serializable]
    [Terminal("CommentLine")]
    [Terminal("Rem")]
    [Terminal("ChainCommentStatement")]
    public class Comment : Statement, ISerializable
    {
        private string _value;

        public string Value
        {
            get { return _value; }
            set { _value = value; }
        }

        public Comment(string value)
        {
            _value = value;
        }

        /// <summary>
        /// Copies the terminal's rendered text. The stored value therefore already has its marker
        /// and trailing newline, and ToString adds nothing more.
        /// </summary>
        [Rule(@"<BlockStmt> ::= CommentLine ~<NL>")]
        public Comment(Comment value)
        {
            _value = value.ToString();
        }

        public override string ToString()
        {
            // A value already starting with an apostrophe or with "REM" in any case is left as is;
            // anything else gets an apostrophe prefix. For example, "note" becomes 'note followed
            // by a newline, and "rem x" becomes rem x followed by a newline.
            return
                (_value.StartsWith("'") || _value.ToUpper().StartsWith("Rem".ToUpper()) ? string.Empty : "'")
                + _value
                + (_value.EndsWith(Environment.NewLine) ? string.Empty : Environment.NewLine);
        }

        #region ISerializable Members

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("_value", _value);
        }

        public Comment(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            _value = info.GetString("_value");
        }
        #endregion

        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id, false))
            {
                return this;
            }
            return null;
        }
    }
}
