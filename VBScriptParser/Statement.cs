/*
 * Abstract base for statement tokens that adds no state: serialization passes straight to VBToken,
 * and FindToken matches only the statement itself.
 */
using System;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public abstract class Statement : VBToken, ISerializable
    {
        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
        }

        protected Statement(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
        }

        protected Statement()
        {
        }

        /// <summary>
        /// Subclasses with children override this; here no child is searched.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (!IsTokenTheSame(this, id)) return null;
            return this;
        }
    }
}
