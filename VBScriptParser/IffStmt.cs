/*
 * Represents an IFF or IIF call with a condition and two constant results, in two parser forms: a
 * plain condition, or a function call on a constant followed by a comparison. ToString prints it
 * back as text, and CheckSemantic records the function name in Parameters and gathers results from
 * each part. FindToken searches the node and its parts by id. Serialization writes and reads the
 * same seven properties under matching keys.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [System.Serializable]
    public class IffStmt : Statement, ISerializable
    {
        #region Properties

        public Expression Expression { get; set; }

        public ID FunctionId { get; set; }

        public Expression FunctionexExpression { get; set; }

        public BinaryExpression CompareExpression { get; set; }

        public Expression BinaryOperator { get; set; }

        public Literals Trues { get; set; }

        public Expression Falses { get; set; }

        #endregion Properties 

        #region Constructors 

        /// <summary>
        /// In the plain form the condition is stored in Expression, and the function fields stay
        /// null.
        /// </summary>
        [Rule(@"<IffStmt>   ::=  ~IFF ~'(' <Expr> ~',' <ConstExpr> ~',' <ConstExpr> ~')'")]
        [Rule(@"<IffStmt>   ::=  ~IIF ~'(' <Expr> ~',' <ConstExpr> ~',' <ConstExpr> ~')'")]
        public IffStmt(Expression expression, Literals trues, Expression falses)
        {
            Expression = expression;
            Trues = trues;
            Falses = falses;
        }
        [Rule(@"<IffStmt>   ::=  ~IFF ~'('<QualifiedID> ~'(' <ConstExpr> ~')' <OnlyCompareExpr>  ~',' <ConstExpr> ~',' <ConstExpr> ~')'")]
        [Rule(@"<IffStmt>   ::=  ~IIF ~'('<QualifiedID> ~'(' <ConstExpr> ~')' <OnlyCompareExpr>  ~',' <ConstExpr> ~',' <ConstExpr> ~')'")]
        public IffStmt(ID function, Expression functionExpression, Expression compare, Literals trues, Expression falses)
        {
                FunctionId = function;
                FunctionexExpression = functionExpression;
                Expression = compare;
                Trues = trues;
                Falses = falses;
        }

        #endregion Constructors 

        #region Methods

        public override string ToString()
        {
            // IFF is printed for both IFF and IIF input because the keyword itself is not kept.
            // The function part appears only when FunctionId is set, as name ( argument ). Unset
            // parts print as nothing, so the plain form yields IFF ( cond  , a , b ) with each
            // part's text, including the doubled space before the first comma.
            return "IFF ( " + (FunctionId != null ? FunctionId.ToString() + " ( " + FunctionexExpression?.ToString() + " ) " : "") + Expression?.ToString() + " " + CompareExpression?.ToString() + BinaryOperator?.ToString() + " , " + Trues?.ToString() + " , " + Falses?.ToString() + " ) ";
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            CheckResult result = new CheckResult();


            // Only the function name is recorded in Parameters here; its argument, the comparison
            // and both results are checked through their own CheckSemantic.
            if (FunctionId != null)
            {
                Parameters.Add(FunctionId.ToString());
            }


            if (FunctionexExpression != null)
            {
                result.AggregateResult(FunctionexExpression.CheckSemantic(whiteList, blackList));
            }
            if (CompareExpression != null)
            {
                result.AggregateResult(CompareExpression.CheckSemantic(whiteList, blackList));
            }
            if (Expression != null)
            {
                result.AggregateResult(Expression.CheckSemantic(whiteList, blackList));
            }
            if (Trues != null)
            {
                result.AggregateResult(Trues.CheckSemantic(whiteList, blackList));
            }
            if (Falses != null)
            {
                result.AggregateResult(Falses.CheckSemantic(whiteList, blackList));
            }

            // The base statement check runs last, and its outcome is merged into the same result.
            return result.AggregateResult(base.CheckSemantic(whiteList, blackList));
        }

        #endregion Methods

        #region Implementation of ISerializable

        /// <summary>
        /// Populates a <see cref="T:System.Runtime.Serialization.SerializationInfo"/> with the data needed to serialize the target object.
        /// </summary>
        /// <param name="info">The <see cref="T:System.Runtime.Serialization.SerializationInfo"/> to populate with data.</param><param name="context">The destination (see <see cref="T:System.Runtime.Serialization.StreamingContext"/>) for this serialization.</param><exception cref="T:System.Security.SecurityException">The caller does not have the required permission.</exception>
        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            // These keys must match the ones read by the serialization constructor, including
            // those for CompareExpression and BinaryOperator.
            base.GetObjectData(info, context);
            info.AddValue("Expression", Expression);
            info.AddValue("FunctionId", FunctionId);
            info.AddValue("FunctionexExpression", FunctionexExpression);
            info.AddValue("CompareExpression", CompareExpression);
            info.AddValue("BinaryOperator", BinaryOperator);
            info.AddValue("Trues", Trues);
            info.AddValue("Falses", Falses);
        }

        /// <summary>
        /// Initializes a new instance of the IffStmt class with serialized data.
        /// </summary>
        /// <param name="info">The SerializationInfo that holds the serialized object data about the exception being thrown.</param>
        /// <param name="context">The StreamingContext that contains contextual information about the source or destination.</param>
        public IffStmt(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            Expression = info.GetValue("Expression", typeof (Expression)) as Expression;
            FunctionId = info.GetValue("FunctionId", typeof (ID)) as ID;
            FunctionexExpression = info.GetValue("FunctionexExpression", typeof (Expression)) as Expression;
            CompareExpression = info.GetValue("CompareExpression", typeof (BinaryExpression)) as BinaryExpression;
            BinaryOperator = info.GetValue("BinaryOperator", typeof (Expression)) as Expression;
            Trues = info.GetValue("Trues", typeof (Literals)) as Literals;
            Falses = info.GetValue("Falses", typeof (Expression)) as Expression;
        }

        #endregion

        #region Overrrides of VBToken

        public override VBToken FindToken(int id)
        {
            // Immediate parts are matched by id first in a fixed order, then each part is searched
            // inside in the same order; the first hit is returned.
            if (IsTokenTheSame(this, id))
                return this;

            if (IsTokenTheSame(Expression, id))
                return Expression;

            if (IsTokenTheSame(FunctionId, id))
                return FunctionId;

            if (IsTokenTheSame(FunctionexExpression, id))
                return FunctionexExpression;

            if (IsTokenTheSame(CompareExpression, id))
                return CompareExpression;

            if (IsTokenTheSame(BinaryOperator, id))
                return BinaryOperator;

            if (IsTokenTheSame(Trues, id))
                return Trues;

            if (IsTokenTheSame(Falses, id))
                return Falses;

            if (Expression?.FindToken(id) != null)
                return Expression.FindToken(id);

            if (FunctionId?.FindToken(id) != null)
                return FunctionId.FindToken(id);

            if (FunctionexExpression?.FindToken(id) != null)
                return FunctionexExpression.FindToken(id);

            if (CompareExpression?.FindToken(id) != null)
                return CompareExpression.FindToken(id);

            if (BinaryOperator?.FindToken(id) != null)
                return BinaryOperator.FindToken(id);

            if (Trues?.FindToken(id) != null)
                return Trues.FindToken(id);

            if (Falses?.FindToken(id) != null)
                return Falses.FindToken(id);

            // Null means neither this node nor any of its parts holds the id.
            return null;
        }

        #endregion
    }
}
