/*
 * Represents one arithmetic, comparison or concatenation operator as a leaf token holding its
 * symbol, and the Terminal attributes map each listed terminal to this class. It renders the
 * symbol back as text, can describe comparison operators in German words, contributes nothing to
 * semantic checks, and serializes the symbol after the base data.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;

using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    [Terminal(">")]
    [Terminal("=>")]
    [Terminal(">=")]
    [Terminal("=")]
    [Terminal("<>")]
    [Terminal("=<")]
    [Terminal("<=")]
    [Terminal("<")]
    [Terminal("&")]
    [Terminal("+")]
    [Terminal("-")]
    [Terminal("Mod")]
    [Terminal("/")]
    [Terminal("\\")]
    [Terminal("*")]
    [Terminal("^")]
    public class BinaryOperator : Statement, ISerializable
    {
        string _operator;

        /// <summary>
        /// Leaves _operator null, so ToString returns null until Operator is set.
        /// </summary>
        public BinaryOperator()
        {
        }

        public BinaryOperator(string op)
        {
            _operator = op;
        }

        public string Operator
        {
            get { return _operator; }
            set { _operator = value; }
        }

        public override string ToString()
        {
            return _operator;
        }

        /// <summary>
        /// Each branch is independent and the last match wins. Only the comparison symbols are
        /// mapped, so "+", "Mod" and the other operators yield an empty string. Both spellings
        /// "=&lt;" and "&lt;=" give the same phrase, as do "=&gt;" and "&gt;=".
        /// </summary>
        public string OperatortoWords() {
            string text = string.Empty;
            if (_operator == ">")
            {
                text = "grösser als ";
            }
            if (_operator == "<")
            {
                text = "kleiner als ";
            }
            if (_operator == "=<")
            {
                text = "gleich oder kleiner als";
            }
            if (_operator == "<=")
            {
                text = "gleich oder kleiner als";
            }
            if (_operator == "=>")
            {
                text = "gleich oder grösser als ";
            }
            if (_operator == ">=")
            {
                text = "gleich oder grösser als ";
            }
            if (_operator == "<>")
            {
                text = "nicht gleich ";
            }
            if (_operator == "=")
            {
                text = "gleich wie ";
            }
            return text;
        }

        /// <summary>
        /// Returning null makes CheckResult.AggregateResult ignore operators.
        /// </summary>
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            return null;
        }

        #region ISerializable Members

        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("_operator", _operator);
        }

        public BinaryOperator(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            _operator = info.GetString("_operator");
        }

        #endregion

        /// <summary>
        /// Operators have no children, so only this token's own Id is matched.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (!IsTokenTheSame(this, id))
            {
                return null;
            }
            return this;
        }
    }
}
