/*
 * Represents the two VBScript error-handling statements: On Error Resume Next and On Error GoTo
 * followed by an integer. Each rule constructor fills exactly one of the two properties. ToString
 * uses whichever one is set to choose its text. Serialization carries both properties, and
 * FindToken searches this node and both of them.
 */
using System;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class ErrorStatement : Statement, ISerializable
    {
        /// <summary>
        /// Holds the Next keyword token captured by the Resume Next rule. ToString uses it only as
        /// a presence flag.
        /// </summary>
        public KeywordToken OnNext { get; set; }

        /// <summary>
        /// The target literal of On Error GoTo. It is null on the Resume Next form.
        /// </summary>
        public IntLiteral GoToInt { get; set; }
        
        [Rule(@"<ErrorStmt>  ::= ~On ~Error ~Resume Next")]
        public ErrorStatement(KeywordToken onNext)
        {
            OnNext = onNext;
        }

        [Rule(@"<ErrorStmt>  ::= ~On ~Error ~GoTo IntLiteral")]
        public ErrorStatement(IntLiteral goToInt)
        {
            GoToInt = goToInt;
        }

        /// <summary>
        /// For example, the Resume Next form prints "ON ERROR RESUME NEXT " with a trailing space.
        /// The GoTo form with 0 prints "ON ERROR GOTO 0". Neither form adds a newline.
        /// </summary>
        public override string ToString()
        {
            return "ON ERROR " + (OnNext != null ? "RESUME NEXT " : ("GOTO " + GoToInt));
        }

        #region ISerializable Members

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);

            info.AddValue("OnNext", OnNext);
            info.AddValue("GoToInt", GoToInt);
        }

        public ErrorStatement(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            OnNext = info.GetValue("OnNext", typeof(KeywordToken)) as KeywordToken;
            GoToInt = info.GetValue("GoToInt", typeof(IntLiteral)) as IntLiteral;
        }

        #endregion

        /// <summary>
        /// Matches this node or one of its two tokens first, then searches inside whichever token
        /// is non-null. Returns null when nothing matches.
        /// </summary>
        public override VBToken FindToken(int id) {
            if (IsTokenTheSame(this, id, false)) {
                return this;
            } else if (IsTokenTheSame(OnNext, id, false)) {
                return OnNext;
            } else if (IsTokenTheSame(GoToInt, id, false)) {
                return GoToInt;
            } else {
                if(OnNext != null && OnNext.FindToken(id) != null)
                    return OnNext.FindToken(id);
                else if (GoToInt != null && GoToInt.FindToken(id) != null)
                    return GoToInt.FindToken(id);
            }
            return null;
        }

    }
}
