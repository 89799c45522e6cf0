/*
 * Represents a VBScript call-like left expression: an identifier that may be followed by
 * arguments. The bsn.GoldParser semantic layer builds it through the constructors tagged with Rule
 * attributes, picking one for each grammar production. ToString rebuilds the source text and
 * applies quoting heuristics to each argument. CheckSemantic records the identifier in Keywords
 * and each argument's text in Parameters, and folds the children's results into its own. FindToken
 * searches this node first, then its children, by id. GetObjectData and the serialization
 * constructor carry Identifier, ExprList and _isEnclosed through binary serialization.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    /// <summary>
    /// A simplified version of BrickFunction.
    /// This brick will return an Expression and if BrickFunction could not parse the VB code.
    /// </summary>
    [Serializable]
    public class BrickExpression : Expression, ISerializable
    {
        /// <summary>
        /// Set to true by the parenthesized-list constructor, and so also by the empty-parentheses
        /// rule that chains into it. Stored and restored by serialization.
        /// </summary>
        private readonly bool _isEnclosed;

        public Sequence<Expression> ExprList { get; set; }

        public ID Identifier { get; set; }

        /// <summary>
        /// Chains to the enclosed three-argument constructor, so ExprList stays null and
        /// _isEnclosed is true. ToString renders this as "Foo()".
        /// </summary>
        [Rule(@"<LeftExpr>::= <QualifiedID> ~'(' ~')' ~<NLOpt>")]
        public BrickExpression(ID identifier)
            : this(identifier, null, null)
        {
        }

        /// <summary>
        /// Wraps the single argument in a one-element sequence. The result is not marked as
        /// enclosed.
        /// </summary>
        [Rule(@"<LeftExpr>::= <QualifiedID> <Expr> ~<NL> ")]
        public BrickExpression(ID identifier, Expression expression)
            : this(identifier, new Sequence<Expression>(expression))
        {
        }

        [Rule(@"<LeftExpr> ::= <QualifiedID> <RenverelExprList> ~<NLOpt>")]
        public BrickExpression(ID identifier, Sequence<Expression> expressionList)
        {
            Identifier = identifier;
            ExprList = expressionList;
        }

        /// <summary>
        /// The close token is only used to select this production. The identifier and list are
        /// stored exactly as in the unenclosed form; the only difference is the flag.
        /// </summary>
        [Rule(@"<LeftExpr> ::= <QualifiedID> ~'(' <RenverelExprList> ')' ~<NLOpt>")]
        public BrickExpression(ID identifier, Sequence<Expression> exprList, VBToken encloosedcloseToken)
        {
            Identifier = identifier;
            ExprList = exprList;
            _isEnclosed = true;
        }

        /// <summary>
        /// Builds a comma-joined argument string, then wraps it in parentheses. For example,
        /// identifier Foo with arguments 5 and x gives " 5," then "\"x\",". The trailing comma is
        /// trimmed, "(" is prefixed and ")" is appended, producing Foo( 5,"x"). With no list at
        /// all, the result is Foo().
        /// </summary>
        public override string ToString()
        {
            var result = string.Empty;
            if (ExprList != null)
            {
                foreach (var expression in ExprList)
                {
                    try
                    {
                        if (expression != null && expression.ToString().Contains("(") && expression.ToString().Contains(")") && !expression.ToString().Contains("RS"))
                            result += "(";

                        int intExpr;
                        // Integers are printed back as parsed, with a leading space. Text that
                        // starts with a quote or "(" is copied as is. Anything else is wrapped in
                        // double quotes, unless it already starts or ends with a space followed by
                        // a quote.
                        if (int.TryParse(expression.ToString(), out intExpr))
                            result += " " + intExpr + ",";
                        else if ((!string.IsNullOrEmpty(expression.ToString()) && expression.ToString().StartsWith("\"") || expression.ToString().StartsWith("(")))
                            result += " " + expression + ",";
                        else
                            result += (expression.ToString().StartsWith(" \"") ? "" : "\"") + expression + (expression.ToString().EndsWith(" \"") ? "" : "\"") + ",";
                    }
                    catch
                    {
                        // Any exception while formatting an argument, including a null argument
                        // reaching ToString, falls back to quoting its text. A null argument
                        // therefore becomes "".
                        result += "\"" + expression + "\",";
                    }
                }
                // Drops the trailing comma left after the last argument.
                result = result.Remove(result.Length - 1);
            }
            // Adds "(" unless the result is empty or already starts with "(". If the result starts
            // with "( (", the first character is dropped and no ")" is added. Otherwise an empty
            // result becomes "()", and ")" is appended when the text does not already end with
            // ")".
            return Identifier + (string.IsNullOrEmpty(result) || result.StartsWith("(") ? "" : "(") + (result.StartsWith("( (") ? result.Substring(1) : (string.IsNullOrEmpty(result) ? "()" : result) + ((!string.IsNullOrEmpty(result) && !result.EndsWith(")")) ? ")" : ""));
        }

        /// <summary>
        /// Every argument's text goes into Parameters, whether or not its own check returns a
        /// result. Non-null child results are aggregated, and the base check is folded in last.
        /// </summary>
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var result = new CheckResult();

            if (Identifier != null)
                Keywords.Add(Identifier.ToString());
            if (ExprList != null)
            {

                foreach (var expression in ExprList)
                {
                    // The child check runs twice: once for the null test and again to get the
                    // value that is aggregated.
                    if (expression.CheckSemantic(whiteList, blackList) != null)
                    {
                        Parameters.Add(expression.ToString());
                        result.AggregateResult(expression.CheckSemantic(whiteList, blackList));
                    }
                    else
                    {
                        Parameters.Add(expression.ToString());
                    }
                }
            }
            return result.AggregateResult(base.CheckSemantic(whiteList, blackList));
        }

        #region ISerializable Members

        /// <summary>
        /// The key names must match the ones read back in the serialization constructor below.
        /// </summary>
        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);

            info.AddValue("Identifier", Identifier);
            info.AddValue("ExprList", ExprList);
            info.AddValue("_isEnclosed", _isEnclosed);
        }

        /// <summary>
        /// The "as" casts leave a property null when the stored value is not of the expected type.
        /// </summary>
        public BrickExpression(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            Identifier = info.GetValue("Identifier", typeof(ID)) as ID;
            ExprList = info.GetValue("ExprList", typeof(Sequence<Expression>)) as Sequence<Expression>;
            _isEnclosed = info.GetBoolean("_isEnclosed");
        }
        #endregion

        /// <summary>
        /// Returns the first match in this order: this node, then the direct children, then a
        /// recursive search in Identifier and then ExprList. Returns null when nothing matches.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id, false))
            {
                return this;
            }
            else if (IsTokenTheSame(Identifier, id, false))
            {
                return Identifier;
            }
            else if (IsTokenTheSame(ExprList, id, false))
            {
                return ExprList;
            }
            else
            {
                if (Identifier != null && Identifier.FindToken(id) != null)
                    return Identifier.FindToken(id);
                else if (ExprList != null && ExprList.FindToken(id) != null)
                    return ExprList.FindToken(id);
            }
            return null;
        }
    }
}
