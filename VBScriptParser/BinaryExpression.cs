/*
 * An expression-tree node for VBScript operator expressions, built by the GOLD parser through the
 * Rule attributes on its constructors. It holds a left operand, an operator token and a right
 * operand, and the left operand is null for unary and comparison-only forms. AddElement swaps a
 * child token in place, ToString renders the node back as script text, and CheckSemantic merges
 * the children's results with the base check. Custom serialization stores the same three members,
 * and FindToken searches this node and its subtree by id.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;

using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class BinaryExpression : Expression, ISerializable
    {
        public Expression Left { get; set; }
        public BinaryOperator Op { get; set; }
        public Expression Right { get; set; }

        /// <summary>
        /// The parser passes the operands and operator in source order. Most rules are
        /// left-recursive, so "a - b - c" builds Left = (a - b), Op = '-', Right = c. The '^' rule
        /// recurses on the right, so "2 ^ 3 ^ 2" builds Left = 2, Right = (3 ^ 2).
        /// </summary>
        [Rule("<ExpExpr>    ::= <Value> '^' <ExpExpr>")]
        [Rule("<MultExpr>   ::= <MultExpr> '*' <UnaryExpr>")]
        [Rule("<MultExpr>   ::= <MultExpr> '/' <UnaryExpr>")]
        [Rule("<IntDivExpr> ::= <IntDivExpr> '\\' <MultExpr>")]
        [Rule("<ModExpr>    ::= <ModExpr> Mod <IntDivExpr>")]
        [Rule("<AddExpr>    ::= <AddExpr> '+' <ModExpr>")]
        [Rule("<AddExpr>    ::= <AddExpr> '-' <ModExpr>")]
        [Rule("<ConcatExpr> ::= <ConcatExpr> '&' <AddExpr>")]
        [Rule("<CompareExpr> ::=   <CompareExpr> '='  <ConcatExpr>")]
        [Rule("<CompareExpr> ::=  <CompareExpr> '<>' <ConcatExpr>")]
        [Rule("<CompareExpr> ::=  <CompareExpr> '<'  <ConcatExpr>")]
        [Rule("<CompareExpr> ::=  <CompareExpr> '>'  <ConcatExpr>")]
        [Rule("<CompareExpr> ::=  <CompareExpr> '=<' <ConcatExpr>")]
        [Rule("<CompareExpr> ::=  <CompareExpr> '<=' <ConcatExpr>")]
        [Rule("<CompareExpr> ::=  <CompareExpr> '=>' <ConcatExpr>")]
        [Rule("<CompareExpr> ::=  <CompareExpr> '>=' <ConcatExpr>")]
        public BinaryExpression(Expression left, BinaryOperator op, Expression right)
        {
            Left = left;
            Op = op;
            Right = right;
        }

        /// <summary>
        /// Unary forms and the comparison-only forms have no left operand; Left stays null, which
        /// ToString and CheckSemantic handle.
        /// </summary>
        [Rule("<OnlyCompareExpr> ::= '=' <ConcatExpr>")]
        [Rule("<OnlyCompareExpr> ::= '<>' <ConcatExpr>")]
        [Rule("<OnlyCompareExpr> ::= '<' <ConcatExpr>")]
        [Rule("<OnlyCompareExpr> ::= '>' <ConcatExpr>")]
        [Rule("<OnlyCompareExpr> ::= '=<' <ConcatExpr>")]
        [Rule("<OnlyCompareExpr> ::= '<=' <ConcatExpr>")]
        [Rule("<OnlyCompareExpr> ::= '=>' <ConcatExpr>")]
        [Rule("<OnlyCompareExpr> ::= '>=' <ConcatExpr>")]
        [Rule("<UnaryExpr> ::= '+' <UnaryExpr>")]
        [Rule("<UnaryExpr> ::= '-' <UnaryExpr>")]
        public BinaryExpression(BinaryOperator op, Expression right) : this(null, op, right)
        { }

        /// <summary>
        /// Replacing an operand with a function call or literal statement turns it into an
        /// expression, because these fields only hold Expression. Other token types leave the
        /// operand null.
        /// </summary>
        public override void AddElement(VBToken followToken, VBToken addToken)
        {
            // Each slot is tested on its own rather than as an else-chain, so a token held in more
            // than one slot is replaced in every one of them.
            if (Left == followToken)
            {
                Left = addToken as Expression;
                if (Left == null)
                {
                    if (addToken is BrickFunction)
                    {
                        // The function's identifier and argument list are carried over into a new
                        // BrickExpression, so the operand keeps the same call.
                        Left = new BrickExpression(((BrickFunction)addToken).Identifier, ((BrickFunction)addToken).ExprList);
                    }
                    else
                    {
                        var literal = addToken as LiteralStatement;
                        if (literal != null)
                        {
                            Left = literal.ConvertStatementToExpression();
                        }
                    }
                }
            }
            if (Right == followToken)
            {
                Right = addToken as Expression;
                if (Right == null)
                {
                    if (addToken is BrickFunction)
                    {
                        Right = new BrickExpression(((BrickFunction)addToken).Identifier, ((BrickFunction)addToken).ExprList);
                    }
                    else
                    {
                        var literal = addToken as LiteralStatement;
                        if (literal != null)
                        {
                            Right = literal.ConvertStatementToExpression();
                        }
                    }
                }
            }
            // If the new token is not a BinaryOperator, the cast yields null and the operator is
            // lost.
            if (Op == followToken)
            {
                Op = addToken as BinaryOperator;
            }
        }

        /// <summary>
        /// With all three parts, the result is Left, a space, Op, a space, then Right, so a, '+'
        /// and b print as "a + b". Without Right, both spaces remain and the output is "a  ".
        /// </summary>
        public override string ToString()
        {
            // The unary or comparison-only form prints the operator directly against its operand,
            // so '-' and x give "-x". If either part is missing, nothing is printed.
            if (Left == null)
            {
                if (Op != null && Right != null)
                {
                    return Op + Right.ToString();
                }
                return string.Empty;
            }
            // The operator is printed only when there is a right operand, and an empty right side
            // prints as "" so the output can still be parsed.
            return Left + " " + (Right != null ? Op : null) + " " + ((Right != null && string.IsNullOrEmpty(Right.ToString())) ? "\"\"" : Right == null ? string.Empty : Right.ToString());
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            // Results from Left, then Right, then the base class are merged into one fresh
            // CheckResult. A missing operand is skipped instead of failing.
            var retval = new CheckResult();
            if (Left != null)
            {
                retval.AggregateResult(Left.CheckSemantic(whiteList, blackList));
            }
            // Right can be null when AddElement replaced it with a token that is not an expression.
            if (Right != null)
            {
                retval.AggregateResult(Right.CheckSemantic(whiteList, blackList));
            }
            return retval.AggregateResult(base.CheckSemantic(whiteList, blackList));
        }

        #region ISerializable Members

        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            // These keys must match the ones read back by the deserializing constructor below.
            info.AddValue("Left", Left);
            info.AddValue("Op", Op);
            info.AddValue("Right", Right);
        }

        public BinaryExpression(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            // The "as" casts turn a stored value of an unexpected type into null instead of
            // throwing.
            Left = info.GetValue("Left", typeof(Expression)) as Expression;
            Op = info.GetValue("Op", typeof(BinaryOperator)) as BinaryOperator;
            Right = info.GetValue("Right", typeof(Expression)) as Expression;
        }

        #endregion

        /// <summary>
        /// The search runs breadth-first one level down. It checks this node, then the three direct
        /// children by id, and only then descends into Left, Op and Right in that order. The first
        /// match wins.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id))
            {
                return this;
            }
            if (IsTokenTheSame(Left, id))
            {
                return Left;
            }
            if (IsTokenTheSame(Op, id))
            {
                return Op;
            }
            if (IsTokenTheSame(Right, id))
            {
                return Right;
            }
            // A successful subtree search runs twice, once to test for a match and once to return
            // it, so deep trees repeat the work at every level.
            if (Left != null && Left.FindToken(id) != null)
            {
                return Left.FindToken(id);
            }
            if (Op != null && Op.FindToken(id) != null)
            {
                return Op.FindToken(id);
            }
            if (Right != null && Right.FindToken(id) != null)
            {
                return Right.FindToken(id);
            }
            return null;
        }
    }
}
