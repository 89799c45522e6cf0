using System;
using System.Collections.Generic;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    /// <summary>
    /// Identifier terminal; the dotted variants (IDDot, DotIDDot, DotID) all map to this class,
    /// with the dots kept as part of the text.
    /// </summary>
    [System.Serializable]
    [Terminal("IDDot")]
    [Terminal("DotIDDot")]
    [Terminal("ID")]
    [Terminal("DotID")]
    public class ID : Expression, ISerializable
    {
        #region Fields (2) 

        /// <summary>
        /// Holds the exact source text, which ToString returns and which name checks compare
        /// against.
        /// </summary>
        private readonly string _id;
        public bool IsAllowed = true;
        #endregion Fields

        #region Constructors (2) 

        public ID(string id)
        {
            _id = id;
        }

        /// <summary>
        /// Parameterless constructor for subclasses and serialization support; it leaves _id null.
        /// </summary>
        protected ID() { }

        #endregion Constructors 

        #region Methods (2) 

        public override string ToString()
        {
            return _id;
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            // An identifier on its own yields no check result; parent nodes decide what to do with
            // names.
            return null;
        }

        #region Implementation of ISerializable

        /// <summary>
        /// Populates a <see cref="T:System.Runtime.Serialization.SerializationInfo"/> with the data needed to serialize the target object.
        /// </summary>
        /// <param name="info">The <see cref="T:System.Runtime.Serialization.SerializationInfo"/> to populate with data.</param><param name="context">The destination (see <see cref="T:System.Runtime.Serialization.StreamingContext"/>) for this serialization.</param><exception cref="T:System.Security.SecurityException">The caller does not have the required permission.</exception>
        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            // The key "ID" pairs with GetString in the serialization constructor.
            info.AddValue("ID", _id);
        }

        /// <summary>
        /// Initializes a new instance of the ID class with serialized data.
        /// </summary>
        /// <param name="info">The SerializationInfo that holds the serialized object data about the exception being thrown.</param>
        /// <param name="context">The StreamingContext that contains contextual information about the source or destination.</param>
        public ID(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            _id = info.GetString("ID");
        }

        #endregion

        #endregion Methods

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
