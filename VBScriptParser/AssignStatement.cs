/*
 * Holds one assignment (plain, Set, or Set ... New), which the GOLD semantic processor builds from
 * three grammar rules. The left side is kept twice: as Id1 when it is an ID instance, and always
 * as LeftExpression, while the right side is kept in Expression. CheckSemantic sorts these parts
 * into the inherited Keywords and Parameters lists before the base check runs, AddElement swaps
 * children in place, and FindToken searches this node and its children by Id.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;

using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class AssignStatement : Statement, ISerializable
    {
        Expression _expression;
        public Expression Expression { get { return _expression; } set { _expression = value; } }

        public ID Id1 { get; set; }
        public Expression LeftExpression { get; set; }

        /// <summary>
        /// Hides VBToken.IsAllowed with a true default, but code that reads the field through a
        /// VBToken reference still sees the base field.
        /// </summary>
        new public bool IsAllowed = true;

        /// <summary>
        /// Elements marked ~ are dropped, so the constructor receives only the left and right
        /// expressions; in "Set x = New Foo" the second &lt;LeftExpr&gt; (Foo) arrives as
        /// expression.
        /// </summary>
        [Rule("<AssignStmt> ::= <LeftExpr> ~'=' <Expr> ~<NLOpt>")]
        [Rule("<AssignStmt> ::= ~Set <LeftExpr> ~'=' <Expr> ~<NLOpt>")]
        [Rule("<AssignStmt> ::= ~Set <LeftExpr> ~'=' ~New <LeftExpr> ~<NLOpt>")]
        public AssignStatement(Expression id, Expression expression)
        {
            Id1 = id as ID;
            LeftExpression = id;
            _expression = expression;
        }

        /// <summary>
        /// Replaces each child reference that is followToken with addToken. Because Id1 and
        /// LeftExpression start as the same object, both are usually swapped together, and a non-ID
        /// addToken leaves Id1 null.
        /// </summary>
        public override void AddElement(VBToken followToken, VBToken addToken)
        {
            if (Expression == followToken)
            {
                Expression = addToken as Expression;
            }
            if (Id1 == followToken)
            {
                Id1 = addToken as ID;
            }
            if (LeftExpression == followToken)
            {
                LeftExpression = addToken as Expression;
            }
        }

        public override string ToString()
        {
            var term = Environment.NewLine;
            return (Id1 != null ? Id1.ToString() : LeftExpression.ToString()) + " = " + _expression + term;
        }

        /// <summary>
        /// An identifier target goes to Parameters, so it is rejected only if blacklisted, while
        /// any other left expression goes to Keywords and must be whitelisted. A right side whose
        /// own check yields null is recorded as a parameter. These lists are filled before
        /// base.CheckSemantic, which reads them.
        /// </summary>
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var retval = new CheckResult();
            if (Id1 != null)
            {
                Parameters.Add(Id1.ToString());
                retval.AggregateResult(Id1.CheckSemantic(whiteList, blackList));
            }
            else if (LeftExpression != null)
            {
                Keywords.Add(LeftExpression.ToString());
                retval.AggregateResult(LeftExpression.CheckSemantic(whiteList, blackList));
            }
            if (_expression.CheckSemantic(whiteList, blackList) != null)
            {
                retval.AggregateResult(_expression.CheckSemantic(whiteList, blackList));
            }
            else
            {
                Parameters.Add(_expression.ToString());
            }
            return retval.AggregateResult(base.CheckSemantic(whiteList, blackList));
        }

        #region ISerializable Members

        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("_expression", _expression);
            info.AddValue("Id1", Id1);
            info.AddValue("LeftExpression", LeftExpression);
        }

        public AssignStatement(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            _expression = info.GetValue("_expression", typeof(Expression)) as Expression;
            Id1 = info.GetValue("Id1", typeof(ID)) as ID;
            LeftExpression = info.GetValue("LeftExpression", typeof(Expression)) as Expression;
        }

        #endregion

        /// <summary>
        /// Direct children are compared first; then each child is searched recursively in the order
        /// right side, Id1, LeftExpression, and the first hit is returned.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id))
            {
                return this;
            }
            if (IsTokenTheSame(_expression, id))
            {
                return _expression;
            }
            if (IsTokenTheSame(Id1, id))
            {
                return Id1;
            }
            if (IsTokenTheSame(LeftExpression, id))
            {
                return LeftExpression;
            }
            if (_expression != null && _expression.FindToken(id) != null)
            {
                return _expression.FindToken(id);
            }
            if (Id1 != null && Id1.FindToken(id) != null)
            {
                return Id1.FindToken(id);
            }
            if (LeftExpression != null && LeftExpression.FindToken(id) != null)
            {
                return LeftExpression.FindToken(id);
            }
            return null;
        }
    }
}
