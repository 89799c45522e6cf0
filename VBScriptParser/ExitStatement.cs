using System;
using System.Collections.Generic;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    /// <summary>
    /// Syntax node for a VBScript Exit statement, built by the parser from one of the five Exit
    /// rules below.
    /// </summary>
    [System.Serializable]
    public class ExitStatement : Statement, ISerializable
    {
        #region Fields

        public KeywordToken Exit;

        public KeywordToken ExitFrom;

        #endregion Fields

        #region Constructors

        /// <summary>
        /// Both terminals are kept, not dropped with a tilde, so the constructor receives the Exit
        /// keyword and the keyword naming the block being left.
        /// </summary>
        [Rule(@"<ExitStmt>  ::= Exit Do")]
        [Rule(@"<ExitStmt>  ::= Exit For")]
        [Rule(@"<ExitStmt>  ::= Exit Function")]
        [Rule(@"<ExitStmt>  ::= Exit Property")]
        [Rule(@"<ExitStmt>  ::= Exit Sub")]
        public ExitStatement(KeywordToken exit, KeywordToken exitFor)
        {
            Exit = exit;
            // ExitFrom holds whichever of Do, For, Function, Property or Sub followed Exit.
            ExitFrom = exitFor;
        }

        #endregion Constructors

        #region Methods

        public override string ToString()
        {
            // Prints as the two keywords joined by one space, for example "Exit For"; a null
            // keyword prints as empty text around the space.
            return Exit?.ToString() + " " + ExitFrom?.ToString();
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            // Keywords carry no names to check, so this node contributes no result.
            return null;
        }

        #endregion Methods

        #region Implementation of ISerializable

        /// <summary>
        /// Populates a <see cref="T:System.Runtime.Serialization.SerializationInfo"/> with the data needed to serialize the target object.
        /// </summary>
        /// <param name="info">The <see cref="T:System.Runtime.Serialization.SerializationInfo"/> to populate with data.</param><param name="context">The destination (see <see cref="T:System.Runtime.Serialization.StreamingContext"/>) for this serialization.</param><exception cref="T:System.Security.SecurityException">The caller does not have the required permission.</exception>
        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            // Base data is written first so the matching constructor can chain to the base before
            // reading the two keywords.
            base.GetObjectData(info, context);
            // The keys "Exit" and "ExitFrom" must match the names read back in the serialization
            // constructor.
            info.AddValue("Exit", Exit);
            info.AddValue("ExitFrom", ExitFrom);
        }

        /// <summary>
        /// Initializes a new instance of the ExitStatement class with serialized data.
        /// </summary>
        /// <param name="info">The SerializationInfo that holds the serialized object data about the exception being thrown.</param>
        /// <param name="context">The StreamingContext that contains contextual information about the source or destination.</param>
        public ExitStatement(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            Exit = info.GetValue("Exit", typeof(KeywordToken)) as KeywordToken;
            ExitFrom = info.GetValue("ExitFrom", typeof(KeywordToken)) as KeywordToken;
        }

        #endregion Implementation of ISerializable

        #region Overrrides of VBToken

        /// <summary>
        /// Checks this node, then each direct child, and only then searches inside the children, so
        /// a direct child wins over a deeper match with the same id.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id))
                return this;

            if (IsTokenTheSame(Exit, id))
                return Exit;

            if (IsTokenTheSame(ExitFrom, id))
                return ExitFrom;

            // FindToken runs twice on a hit, once to test and once to return.
            if (Exit?.FindToken(id) != null)
                return Exit.FindToken(id);

            if (ExitFrom?.FindToken(id) != null)
                return ExitFrom.FindToken(id);

            return null;
        }

        #endregion
    }
}
