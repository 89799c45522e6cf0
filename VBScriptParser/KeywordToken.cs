using System;
using System.Collections.Generic;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    /// <summary>
    /// One class serves every listed VBScript keyword terminal; Value keeps the matched text, so
    /// only the spelling tells them apart.
    /// </summary>
    [System.Serializable]
    [Terminal("ByRef")]
    [Terminal("ByVal")]
    [Terminal("Call")]
    [Terminal("Case")]
    [Terminal("Class")]
    [Terminal("Const")]
    [Terminal("Dim")]
    [Terminal("Do")]
    [Terminal("Each")]
    [Terminal("Else")]
    [Terminal("ElseIf")]
    [Terminal("Empty")]
    [Terminal("End")]
    [Terminal("Eqv")]
    [Terminal("Exit")]
    [Terminal("False")]
    [Terminal("For")]
    [Terminal("Function")]
    [Terminal("Get")]
    [Terminal("GoTo")]
    [Terminal("If")]
    [Terminal("IFF")]
    [Terminal("IIF")]
    [Terminal("Imp")]
    [Terminal("In")]
    [Terminal("Is")]
    [Terminal("Let")]
    [Terminal("Loop")]
    [Terminal("New")]
    [Terminal("Next")]
    [Terminal("Not")]
    [Terminal("Nothing")]
    [Terminal("Null")]
    [Terminal("On")]
    [Terminal("Option")]
    [Terminal("Preserve")]
    [Terminal("Private")]
    [Terminal("Public")]
    [Terminal("Redim")]
    [Terminal("Resume")]
    [Terminal("Select")]
    [Terminal("Set")]
    [Terminal("Sub")]
    [Terminal("Then")]
    [Terminal("To")]
    [Terminal("True")]
    [Terminal("With")]
    [Terminal("Until")]
    [Terminal("WEnd")]
    [Terminal("While")]
    [Terminal("Default")]
    [Terminal("Erase")]
    [Terminal("Error")]
    [Terminal("Explicit")]
    [Terminal("Property")]
    [Terminal("Step")]
    public class KeywordToken : VBToken, ISerializable
    {
        #region Properties

        /// <summary>
        /// Holds the keyword exactly as it was matched, which is also what ToString prints.
        /// </summary>
        public string Value { get; set; }
        #endregion Properties

        #region Constructors 

        public KeywordToken(string value)
        {
            Value = value;
        }

        #endregion Constructors 

        #region Methods 

        public override string ToString()
        {
            return Value;
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            // Keywords hold no names, so there is nothing to check against the allowed and
            // forbidden lists.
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
            // The key "Value" must match the GetString call in the serialization constructor.
            info.AddValue("Value", Value);
        }


        /// <summary>
        /// Initializes a new instance of the KeywordToken class with serialized data.
        /// </summary>
        /// <param name="info">The SerializationInfo that holds the serialized object data about the exception being thrown.</param>
        /// <param name="context">The StreamingContext that contains contextual information about the source or destination.</param>
        public KeywordToken(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            Value = info.GetString("Value");
        }
        #endregion

        #endregion Methods

        #region Overrrides of VBToken

        public override VBToken FindToken(int id)
        {
            // Keywords are leaves, so only their own id can match.
            if (!IsTokenTheSame(this, id))
                return null;

            return this;
        }

        #endregion
    }
}
