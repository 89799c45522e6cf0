using System;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    /// <summary>
    /// Base for all expression nodes; it adds no data of its own to serialization.
    /// </summary>
    [System.Serializable]
    public abstract class Expression : VBToken, ISerializable
    {  

        #region Implementation of ISerializable

        /// <summary>
        /// Populates a <see cref="T:System.Runtime.Serialization.SerializationInfo"/> with the data needed to serialize the target object.
        /// </summary>
        /// <param name="info">The <see cref="T:System.Runtime.Serialization.SerializationInfo"/> to populate with data.</param><param name="context">The destination (see <see cref="T:System.Runtime.Serialization.StreamingContext"/>) for this serialization.</param><exception cref="T:System.Security.SecurityException">The caller does not have the required permission.</exception>
        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
        }

        #endregion Implementation of ISerializable


        #region Overrrides of VBToken
        /// <summary>
        /// Leaf default: an expression matches only its own id, and subclasses with children
        /// override this to search them.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (!IsTokenTheSame(this, id))
                return null;

            return this;
        }

        #endregion

        /// <summary>
        /// Chains to the base serialization constructor so derived expressions can restore
        /// inherited state.
        /// </summary>
        protected Expression(SerializationInfo info, StreamingContext context) : base(info, context) {}

        protected Expression() {}
    }
}
