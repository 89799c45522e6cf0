/*
 * Abstract base for declaration nodes. It adds no state of its own and passes serialization
 * straight through to VBToken. Its FindToken matches only the node itself.
 */
using System;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public abstract class Declaration : VBToken, ISerializable
    {
        #region ISerializable Members

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
        }

        protected Declaration(SerializationInfo info, StreamingContext context) : base(info, context)
        {
        }

        /// <summary>
        /// Parameterless construction for subclasses that are not being deserialized.
        /// </summary>
        protected Declaration()
        {
        }

        #endregion

        /// <summary>
        /// No children are searched here. Subclasses with parts must override this method to make
        /// them reachable.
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
