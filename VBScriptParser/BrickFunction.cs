/*
 * Represents a VBScript call written as a statement line: an identifier, optionally a second
 * identifier or a leading expression, an argument list that may be parenthesized, and an optional
 * trailing chain comment. Each constructor with a Rule attribute matches one grammar production,
 * and sets _isEnclosed when that production has parentheses. ToString turns the node back into a
 * source line ending in a newline, and normalizes each argument as an integer, a decimal, a
 * boolean, quoted text or an unquoted special expression. CheckSemantic sorts the argument texts
 * into Keywords or Parameters depending on whether their own check returns a result. Serialization
 * and FindToken cover all the same parts.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class BrickFunction : Statement, ISerializable
    {
        /// <summary>
        /// Readonly, so it can be assigned only in the constructors, including the serialization
        /// constructor.
        /// </summary>
        private readonly ID _identifier;
        /// <summary>
        /// Set only by the two-identifier production. When non-null, ToString prints it after the
        /// first identifier, separated by a space.
        /// </summary>
        private readonly ID _id2;
        /// <summary>
        /// When true, ToString puts the arguments inside "(" and ")". Otherwise a single space
        /// separates the identifier from the arguments.
        /// </summary>
        private readonly bool _isEnclosed;

        public Expression Expression { get; set; }

        public Sequence<Expression> ExprList { get; set; }

        /// <summary>
        /// No constructor here sets this property; it is only serialized and restored. ToString
        /// reads it to blank out an argument list that renders as exactly "".
        /// </summary>
        public bool HasNoParameters { get; set; }

        /// <summary>
        /// When non-null, ToString writes a space and the comment's Value just before the closing
        /// newline.
        /// </summary>
        public Optional<Comment> ChainComment { get; set; }

        public ID Identifier
        {
            get { return _identifier; }
        }

        public ID Id2
        {
            get { return _id2; }
        }


        /// <summary>
        /// A bare identifier gets an empty, unenclosed list, so ToString yields "Foo " followed by
        /// a newline.
        /// </summary>
        [Rule(@"<altaVioFunction>::= <QualifiedID> ~<NL>")]
        public BrickFunction(ID identifier)
            : this(identifier, new Sequence<Expression>())
        {

        }

        /// <summary>
        /// Chains to the four-argument enclosed constructor with no chain comment. ToString yields
        /// "Foo()" followed by a newline.
        /// </summary>
        [Rule(@"<altaVioFunction>::= <QualifiedID> ~'(' ')' ~<NL>")]
        public BrickFunction(ID identifier, VBToken enclosed)
            : this(identifier, new Sequence<Expression>(), null, null)
        {

        }

        /// <summary>
        /// Wraps the single expression in a one-element sequence.
        /// </summary>
        [Rule(@"<altaVioFunction>::= <QualifiedID> <Expr> ~<NL>")]
        public BrickFunction(ID identifier, Expression expression)
            : this(identifier, new Sequence<Expression>(expression), null)
        { }

        [Rule(@"<altaVioFunction>::= <QualifiedID>  <RenverelExprList> ~<NL>")]
        public BrickFunction(ID identifier, Sequence<Expression> expressionList)
        {
            _identifier = identifier;
            ExprList = expressionList;
        }

        [Rule(@"<altaVioFunction>::= <QualifiedID>  <RenverelExprList> <ChainCommentOpt> ~<NL>")]
        public BrickFunction(ID identifier, Sequence<Expression> expressionList, Optional<Comment> chainComment)
        {
            _identifier = identifier;
            ExprList = expressionList;
            ChainComment = chainComment;
        }

        [Rule(@"<altaVioFunction>::= <QualifiedID> ~'(' <RenverelExprList> ')'  ~<NL>")]
        public BrickFunction(ID identifier, Sequence<Expression> exprList, VBToken encloosedcloseToken)
        {
            _identifier = identifier;
            ExprList = exprList;
            _isEnclosed = true;
        }

        [Rule(@"<altaVioFunction>::= <QualifiedID> ~'(' <RenverelExprList> ')' <ChainCommentOpt> ~<NL>")]
        public BrickFunction(ID identifier, Sequence<Expression> exprList, VBToken encloosedcloseToken, Optional<Comment> chainComment)
        {
            _identifier = identifier;
            ExprList = exprList;
            _isEnclosed = true;
            ChainComment = chainComment;
        }

        /// <summary>
        /// The expression is stored separately from the list. ToString writes the expression's text
        /// before the formatted arguments.
        /// </summary>
        [Rule(@"<altaVioFunction>::=<QualifiedID> <Expr> ~'(' <RenverelExprList> ~')' ~<NL>")]
        public BrickFunction(ID identifier, Expression expression, Sequence<Expression> exprList)
        {
            _identifier = identifier;
            ExprList = exprList;
            Expression = expression;
            _isEnclosed = true;
        }

        /// <summary>
        /// The second identifier is printed between the first identifier and the parenthesized
        /// list.
        /// </summary>
        [Rule(@"<altaVioFunction>::=<QualifiedID> <QualifiedID> ~'(' <RenverelExprList> ~')' ~<NL>")]
        public BrickFunction(ID identifier, ID id2, Sequence<Expression> exprList)
        {
            _identifier = identifier;
            _id2 = id2;
            ExprList = exprList;
            _isEnclosed = true;
        }

        /// <summary>
        /// Worked example: identifier Foo, enclosed, with arguments 5, 2.5, true and x. These give
        /// " 5,", " 2.5,", " True," and "\"x\",". The trailing comma is removed, producing Foo( 5,
        /// 2.5, True,"x") followed by a newline.
        /// </summary>
        public override string ToString()
        {
            var result = (Expression == null) ? "" : Expression.ToString();
            if (ExprList != null)
            {
                foreach (var expression in ExprList)
                {
                    try
                    {
                        // Null arguments are skipped before any text is added, so they leave no
                        // stray comma.
                        if (expression == null) continue;

                        int intExpr;
                        // The integer test runs first, so "5" is printed as 5 and never as a
                        // double.
                        if (int.TryParse(expression.ToString(), out intExpr))
                            result += " " + intExpr + ",";
                        else
                        {
                            Double @double;
                            // Decimals are parsed and printed with the invariant culture, so the
                            // output does not depend on the machine locale.
                            if (Double.TryParse(expression.ToString(), NumberStyles.Float | NumberStyles.AllowThousands, CultureInfo.InvariantCulture, out @double))
                                result += " " + @double.ToString(CultureInfo.InvariantCulture) + ",";
                            else
                            {
                                bool boolExpr;
                                // Boolean.TryParse ignores case, so "true" is printed back as
                                // "True".
                                if (Boolean.TryParse(expression.ToString(), out boolExpr))
                                    result += " " + boolExpr + ",";
                                else if (!string.IsNullOrEmpty(expression.ToString()) && expression.ToString().StartsWith("\"") || expression.ToString().StartsWith("("))
                                    result += " " + expression + ",";
                                else if (expression is SpecialExpr)
                                    result += expression + ",";
                                else
                                    result += (expression.ToString().StartsWith("\"") ? "" : "\"") + expression + (expression.ToString().EndsWith("\"") ? "" : "\"") + ",";
                            }
                        }
                    }
                    catch
                    {
                        // Any exception while formatting falls back to the argument's text wrapped
                        // in quotes.
                        result += "\"" + expression + "\",";
                    }
                }
            }
            // Trims the final comma. The guard keeps an empty result from being cut.
            if (!string.IsNullOrEmpty(result))
                result = result.Substring(0, result.Length - 1);
            // A lone empty-string argument is dropped only when HasNoParameters is set. Enclosed
            // calls then print as Foo().
            if (result == "\"\"" && HasNoParameters)
                result = string.Empty;
            // Assembly order is: identifier, optional second identifier, "(" or a space, the
            // arguments, the optional ")", the optional chain comment, then a newline.
            return
                _identifier
                +
                (Id2 == null ? string.Empty : (" " + Id2))
                + (_isEnclosed ? "(" : " ")
                + ((!string.IsNullOrEmpty(result)) ? result : "")
                + (_isEnclosed ? ")" : string.Empty)
                + (ChainComment != null ? (" " + ChainComment.Value + Environment.NewLine) : Environment.NewLine);

        }

        /// <summary>
        /// Unlike BrickExpression, an argument whose own check returns a result is listed in
        /// Keywords, and only arguments returning null go into Parameters. Each child check that
        /// returns a result runs twice.
        /// </summary>
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var result = new CheckResult();

            // Both identifiers are recorded as keywords whenever they are present.
            if (_identifier != null) Keywords.Add(_identifier.ToString());
            if (_id2 != null) Keywords.Add(_id2.ToString());

            if (Expression != null)
            {
                if (Expression.CheckSemantic(whiteList, blackList) != null)
                {
                    Keywords.Add(Expression.ToString());
                    result.AggregateResult(Expression.CheckSemantic(whiteList, blackList));
                }
                else
                {
                    Parameters.Add(Expression.ToString());
                }
            }
            if (ExprList != null)
            {
                foreach (var expression in ExprList)
                {
                    if (expression.CheckSemantic(whiteList, blackList) != null)
                    {
                        Keywords.Add(expression.ToString());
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
        /// The key names, such as "_ident" and "_ident2", must match the strings read back by the
        /// serialization constructor.
        /// </summary>
        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);

            info.AddValue("_ident", _identifier);
            info.AddValue("_ident2", _id2);
            info.AddValue("Expression", Expression);
            info.AddValue("ExprList", ExprList);
            info.AddValue("_isEnclosed", _isEnclosed);
            info.AddValue("HasNoParameters", HasNoParameters);
            info.AddValue("ChainComment", ChainComment);

        }

        /// <summary>
        /// Because of the "as" casts, stored values of an unexpected type come back as null.
        /// </summary>
        public BrickFunction(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            _identifier = info.GetValue("_ident", typeof(ID)) as ID;
            _id2 = info.GetValue("_ident2", typeof(ID)) as ID;
            Expression = info.GetValue("Expression", typeof(Expression)) as Expression;
            ExprList = info.GetValue("ExprList", typeof(Sequence<Expression>)) as Sequence<Expression>;
            _isEnclosed = info.GetBoolean("_isEnclosed");
            HasNoParameters = info.GetBoolean("HasNoParameters");
            ChainComment = info.GetValue("ChainComment", typeof(Optional<Comment>)) as Optional<Comment> ;
        }
        #endregion

        /// <summary>
        /// Checks this node, then each direct part in the order Expression, identifier, second
        /// identifier, ExprList and ChainComment. It then searches recursively in that same order
        /// and returns the first hit, or null.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id, false))
            {
                return this;
            }
            else if (IsTokenTheSame(Expression, id, false))
            {
                return Expression;
            }
            else if (IsTokenTheSame(_identifier, id, false))
            {
                return _identifier;
            }
            else if (IsTokenTheSame(_id2, id, false))
            {
                return _id2;
            }
            else if (IsTokenTheSame(ExprList, id, false))
            {
                return ExprList;
            }
            else if (IsTokenTheSame(ChainComment, id, false))
            {
                return ChainComment;
            }
            else
            {
                if (Expression != null && Expression.FindToken(id) != null)
                    return Expression.FindToken(id);
                if (_identifier != null && _identifier.FindToken(id) != null)
                    return _identifier.FindToken(id);
                else if (_id2 != null && _id2.FindToken(id) != null)
                    return _id2.FindToken(id);
                else if (ExprList != null && ExprList.FindToken(id) != null)
                    return ExprList.FindToken(id);
                else if (ChainComment != null && ChainComment.FindToken(id) != null)
                    return ChainComment.FindToken(id);
            }
            return null;
        }
    }
}
