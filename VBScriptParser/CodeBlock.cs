/*
 * Holds a chunk of raw source text as a statement. There is no grammar rule for it, so other code
 * creates it directly. ToString returns the text, guaranteed to end with a newline, and FindToken
 * matches only the node itself.
 */
using System;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class CodeBlock : Statement, ISerializable
    {
        public string Content { get; set; }

        public CodeBlock(string content)
        {
            Content = content;
        }

        public override string ToString()
        {
            // For example, "x = 1" comes back as "x = 1" plus a newline. Text that already ends
            // with a newline is returned unchanged.
            return Content + (Content.EndsWith(Environment.NewLine) ? string.Empty : Environment.NewLine);
        }

        #region ISerializable Members

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);

            info.AddValue("Content", Content);
        }

        public CodeBlock(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            Content = info.GetString("Content");
        }
        #endregion

        /// <summary>
        /// There are no child tokens, so only this node's own id can match.
        /// </summary>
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
