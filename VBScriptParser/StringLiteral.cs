using System.Collections.Generic;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    /// <summary>
    /// String literal terminal; _value holds the token text exactly as matched, including its
    /// quotes.
    /// </summary>
    [System.Serializable]
    [Terminal("StringLiteral")]
    public class StringLiteral : Literals, ISerializable
    {
        #region Constructors

        private string _value;
        public StringLiteral(string value)
        {
            _value = value;
        }

        #endregion

        #region Method

        public override string ToString()
        {
            return _value;
        }

        #endregion

        #region Overrrides of VBToken

        /// <summary>
        /// Replaces the value when followToken's text equals the current value, so the match is by
        /// text, not by reference; a null followToken throws.
        /// </summary>
        public override void AddElement(VBToken followToken, VBToken addToken)
        {
            if (followToken.ToString() == _value)
            {
                _value = addToken.ToString();
            }
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            // Records the literal text in Parameters, the same as the Literals base does.
            Parameters.Add(ToString());
            return null;
        }

        #endregion

        #region Implementation of ISerializable

        /// <summary>
        /// Populates a <see cref="T:System.Runtime.Serialization.SerializationInfo"/> with the data needed to serialize the target object.
        /// </summary>
        /// <param name="info">The <see cref="T:System.Runtime.Serialization.SerializationInfo"/> to populate with data.</param><param name="context">The destination (see <see cref="T:System.Runtime.Serialization.StreamingContext"/>) for this serialization.</param><exception cref="T:System.Security.SecurityException">The caller does not have the required permission.</exception>
        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            // Stored under the lower-case key "value", which the constructor reads with the same
            // spelling.
            info.AddValue("value", _value);
        }

        /// <summary>
        /// Initializes a new instance of the StringLiteral class with serialized data.
        /// </summary>
        /// <param name="info">The SerializationInfo that holds the serialized object data about the exception being thrown.</param>
        /// <param name="context">The StreamingContext that contains contextual information about the source or destination.</param>
        public StringLiteral(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            _value = info.GetString("value");
        }

        #endregion Implementation of ISerializable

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
