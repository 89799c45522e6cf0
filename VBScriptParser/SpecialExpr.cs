/*
 * Represents one logical or comparison expression node: unary (Not x, Is y), binary (Imp, Eqv, Is,
 * Is Not, And, Or, Xor) or parenthesized. The operator sits either in KeywordToken or in AndOrXor,
 * depending on which rule built the node, and ToString picks between them to rebuild source-like
 * text. AddElement swaps a matching child for a new token and converts function calls and literal
 * statements into expressions where an operand slot needs one. CheckSemantic and FindToken visit
 * Left, then Right, before their own or base checks.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class SpecialExpr : Expression, ISerializable
    {
        /// <summary>
        /// Set only by the parenthesis rule and carried through serialization; it makes ToString
        /// wrap Left in brackets.
        /// </summary>
        private readonly bool _isEnclosed;

        [Rule(@"<NotExpr> ::= Not <NotExpr>")]
        [Rule(@"<OnlyCompareExpr> ::= Is <ConcatExpr>")]
        public SpecialExpr(KeywordToken keyword, Expression expression)
        {
            KeywordToken = keyword;
            Right = expression;
        }

        /// <summary>
        /// "Is Not y" is kept as Is with the unary Not form on its right, so it prints as such.
        /// </summary>
        [Rule(@"<OnlyCompareExpr> ::=  Is Not <ConcatExpr>")]
        public SpecialExpr(KeywordToken isKeyword, KeywordToken notKeyword, Expression expression)
            : this(isKeyword, new SpecialExpr(notKeyword, expression))
        {
        }

        /// <summary>
        /// In the ~Is Not rule the Is token is dropped, so keywordToken is Not while Left is set;
        /// ToString prints this as IS NOT, so a Is Not b gives "a IS NOT b".
        /// </summary>
        [Rule(@"<ImpExpr> ::= <ImpExpr> Imp <EqvExpr>")]
        [Rule(@"<EqvExpr> ::= <EqvExpr> Eqv <XorExpr>")]
        [Rule(@"<CompareExpr> ::= <CompareExpr> Is <ConcatExpr>")]
        [Rule(@"<CompareExpr> ::= <CompareExpr> ~Is Not <ConcatExpr>")]
        public SpecialExpr(Expression leftExpression, KeywordToken keywordToken, Expression rightExpression)
        {
            KeywordToken = keywordToken;
            Left = leftExpression;
            Right = rightExpression;
        }

        [Rule(@"<AndExpr> ::= <AndExpr> And <NotExpr>")]
        [Rule(@"<XorExpr> ::= <XorExpr> Xor <OrExpr>")]
        [Rule(@"<OrExpr>  ::= <OrExpr> Or <AndExpr>")]
        public SpecialExpr(Expression leftExpression, AndOrXorStmt andorxor, Expression rightExpression)
        {
            AndOrXor = andorxor;
            Left = leftExpression;
            Right = rightExpression;
        }

        /// <summary>
        /// The bracket tokens are not kept: only the inner expression in Left and the enclosed flag
        /// survive, and ToString regenerates the brackets.
        /// </summary>
        [Rule(@"<Value> ::=   '(' <Expr> ')'")]
        public SpecialExpr(VBToken open, Expression expression, VBToken close)
        {
            Left = expression;
            _isEnclosed = true;
        }

        public Expression Left { get; set; }
        public Expression Right { get; set; }
        public AndOrXorStmt AndOrXor { get; set; }
        public KeywordToken KeywordToken { get; set; }

        /// <summary>
        /// Concatenating KeywordToken with an empty string turns null into "", so a node without a
        /// keyword takes the And/Or/Xor branch. For a Is b the result is Left, a space, the keyword
        /// text, a space and Right, and the enclosed form of x prints "(x)".
        /// </summary>
        public override string ToString()
        {
            // An empty KeywordToken falls back to the And/Or/Xor operator. A keyword whose text is
            // "not" is printed as "IS NOT" when there is a left operand (a Is Not b); the unary Not
            // form, e.g. "Not x", prints as " Not x".
            return (_isEnclosed ? "(" : string.Empty) +
                   (Left != null ? Left.ToString() : string.Empty) +
                   (String.IsNullOrEmpty(KeywordToken + string.Empty) ? (AndOrXor != null ? AndOrXor.ToString() : string.Empty) : " " + (Left != null && KeywordToken.Value.Equals("not", StringComparison.CurrentCultureIgnoreCase) ? "IS NOT" : KeywordToken.ToString())) +
                   (Right != null ? " " + Right : string.Empty) +
                   (_isEnclosed ? ")" : string.Empty);
        }

        /// <summary>
        /// Each slot equal to followToken is replaced. Left and Right take addToken directly when
        /// it is an Expression; otherwise a BrickFunction becomes a BrickExpression built from its
        /// Identifier and ExprList, a LiteralStatement is converted, and any other token leaves the
        /// slot null.
        /// </summary>
        public override void AddElement(VBToken followToken, VBToken addToken)
        {
            if (Left == followToken)
            {
                Left = addToken as Expression;
                if (Left == null)
                {
                    var func = addToken as BrickFunction;
                    if (func != null)
                        Left = new BrickExpression(func.Identifier, func.ExprList);
                    else
                    {
                        var now = addToken as LiteralStatement;
                        if (now != null)
                            Left = now.ConvertStatementToExpression();
                    }
                }
            }
            if (Right == followToken)
            {
                Right = addToken as Expression;
                if (Right == null)
                {
                    var func = addToken as BrickFunction;
                    if (func != null)
                        Right = new BrickExpression(func.Identifier, func.ExprList);
                    else
                    {
                        var now = addToken as LiteralStatement;
                        if (now != null)
                            Right = now.ConvertStatementToExpression();
                    }
                }
            }
            // These slots keep only tokens of their own type; an addToken of another type makes
            // them null.
            if (AndOrXor == followToken) AndOrXor = addToken as AndOrXorStmt;
            if (KeywordToken == followToken) KeywordToken = addToken as KeywordToken;
        }

        /// <summary>
        /// Missing operands are skipped; the operands' results are aggregated first and the base
        /// check's result last.
        /// </summary>
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var result = new CheckResult();
            if (Left != null)
                result.AggregateResult(Left.CheckSemantic(whiteList, blackList));
            if (Right != null)
                result.AggregateResult(Right.CheckSemantic(whiteList, blackList));

            return result.AggregateResult(base.CheckSemantic(whiteList,blackList));
        }

        /// <summary>
        /// Writes the base data first, then each operand, both operator slots and the enclosed
        /// flag, under keys that the constructor below reads back.
        /// </summary>
        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);

            info.AddValue("Left", Left);
            info.AddValue("Right", Right);
            info.AddValue("AndOrXor", AndOrXor);
            info.AddValue("KeywordToken", KeywordToken);
            info.AddValue("_isEnclosed", _isEnclosed);
        }

        public SpecialExpr(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            Left = info.GetValue("Left", typeof(Expression)) as Expression;
            Right = info.GetValue("Right", typeof(Expression)) as Expression;
            AndOrXor = info.GetValue("AndOrXor", typeof(AndOrXorStmt)) as AndOrXorStmt;
            KeywordToken = info.GetValue("KeywordToken", typeof(KeywordToken)) as KeywordToken;
            _isEnclosed = info.GetBoolean("_isEnclosed");
        }

        /// <summary>
        /// Direct children are compared by id before any subtree is searched, in the order Left,
        /// Right, AndOrXor, KeywordToken.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id)) return this;
            if (IsTokenTheSame(Left, id)) return Left;
            if (IsTokenTheSame(Right, id)) return Right;
            if (IsTokenTheSame(AndOrXor, id)) return AndOrXor;
            if (IsTokenTheSame(KeywordToken, id)) return KeywordToken;

            if (Left != null && Left.FindToken(id) != null) return Left.FindToken(id);
            if (Right != null && Right.FindToken(id) != null) return Right.FindToken(id);
            if (AndOrXor != null && AndOrXor.FindToken(id) != null) return AndOrXor.FindToken(id);
            if (KeywordToken != null && KeywordToken.FindToken(id) != null) return KeywordToken.FindToken(id);

            return null;
        }
    }
}
