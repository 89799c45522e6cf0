/*
 * Represents a VBScript For loop as one node built by the parser rules on its constructors, in
 * either the counted For ... To ... Step form or the For Each ... In form. Both forms share the
 * loop variable, Expression (the start value or the collection) and the block body. Only the
 * counted form fills ToExpression and the step. ToString rebuilds source-like text, CheckSemantic
 * gathers results from the body and expressions before the base check, and FindToken searches the
 * node and then its children by id.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [System.Serializable]
    public class ForStatement : Statement, ISerializable
    {
        #region Properties

        public bool IsForEach { get; set; }

        public ID Ident { get; set; }

        public Expression Expression { get; set; }

        public Expression ToExpression { get; set; }

        public Optional<Expression> OptionalExpresssion { get; set; }

        public Sequence<Statement> BlockStatements { get; set; }

        #endregion Properties 

        #region Constructors (2) 

        /// <summary>
        /// For Each has no end or step, so this constructor reuses the counted one with both set to
        /// null and then sets the flag; the collection is stored in Expression.
        /// </summary>
        [Rule(@"<ForStmt> ::= ~For ~Each <ExtendedID> ~In <Expr> ~<NL> <BlockStmtList> ~Next ~<NL>")]
        public ForStatement(VBToken id, Expression expression, Sequence<Statement> blockStatements) : this(id, expression, null, null, blockStatements)
        {
            IsForEach = true;
        }
        [Rule(@"<ForStmt> ::= ~For <ExtendedID> ~'=' <Expr> ~To <Expr> <StepOpt> ~<NL> <BlockStmtList> ~Next ~<NL>")]
        public ForStatement(VBToken id, Expression fromexpression, Expression toExpression, Optional<Expression> stepOptional, Sequence<Statement> blockStatements)
        {
            // A loop-variable token that is not an ID leaves Ident null, and every later member
            // null-checks it.
            Ident = id as ID;
            Expression = fromexpression;
            ToExpression = toExpression;
            OptionalExpresssion = stepOptional;
            BlockStatements = blockStatements;
        }

        #endregion Constructors 

        #region Methods (3) 

        public override string ToString()
        {
            string blockStatements = string.Empty;
            if (BlockStatements != null)
            {
                // Aggregate starts from the empty string and appends each statement indented by
                // two spaces with its own newline, so statements a and b give "  a", newline, "
                // b", newline.
                blockStatements = BlockStatements.Aggregate(blockStatements, (current, stmt) => current + ("  " + stmt + Environment.NewLine));
            }
            // The flag picks the header: For Each prints IN and the collection, while the counted
            // form prints = start TO end with the step's text placed directly after the end, so
            // For i = 1 To 10 prints FOR i = 1 TO 10 followed by whatever the step's ToString
            // gives.
            return "FOR" + (IsForEach ? " EACH " : " ") + Ident?.ToString() + (IsForEach ? " IN " + Expression?.ToString() + Environment.NewLine : " = " + Expression?.ToString() + " TO " + ToExpression?.ToString() + OptionalExpresssion?.ToString()) + Environment.NewLine + blockStatements + " NEXT " + Environment.NewLine;
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            CheckResult result = new CheckResult();

            if (BlockStatements != null)
            {
                // Body results are gathered first, then the start, end and step expressions, and
                // the base statement check last; the combined result is what AggregateResult
                // returns.
                foreach (var whileStatement in BlockStatements)
                {
                    result.AggregateResult(whileStatement.CheckSemantic(whiteList, blackList));
                }
            }

            if (Expression != null)
            {
                result.AggregateResult(Expression.CheckSemantic(whiteList, blackList));
            }

            if (ToExpression != null)
            {
                result.AggregateResult(ToExpression.CheckSemantic(whiteList, blackList));
            }

            if (OptionalExpresssion != null)
            {
                result.AggregateResult(OptionalExpresssion.CheckSemantic(whiteList, blackList));
            }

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
            // These keys must stay identical to the ones read by the serialization constructor,
            // including ID for Ident and OptionalExpresssion exactly as spelled.
            base.GetObjectData(info, context);
            info.AddValue("IsForEach", IsForEach);
            info.AddValue("ID", Ident);
            info.AddValue("Expression", Expression);
            info.AddValue("ToExpression", ToExpression);
            info.AddValue("OptionalExpresssion", OptionalExpresssion);
            info.AddValue("BlockStatements", BlockStatements);
        }

        /// <summary>
        /// Initializes a new instance of the ForStatement class with serialized data.
        /// </summary>
        /// <param name="info">The SerializationInfo that holds the serialized object data about the exception being thrown.</param>
        /// <param name="context">The StreamingContext that contains contextual information about the source or destination.</param>
        public ForStatement(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            // The as casts turn a stored value of another type into null, but a key missing from
            // info still makes GetValue throw.
            IsForEach = info.GetBoolean("IsForEach");
            Ident = info.GetValue("ID", typeof(ID)) as ID;
            Expression = info.GetValue("Expression", typeof(Expression)) as Expression;
            ToExpression = info.GetValue("ToExpression", typeof(Expression)) as Expression;
            OptionalExpresssion = info.GetValue("OptionalExpresssion", typeof(Optional<Expression>)) as Optional<Expression>;
            BlockStatements = info.GetValue("BlockStatements", typeof(Sequence<Statement>)) as Sequence<Statement>;
        }

        #endregion Implementation of ISerializable

        #region Overrrides of VBToken

        public override VBToken FindToken(int id)
        {
            // Direct children are compared by id before any recursion, so a match on this node or
            // an immediate child wins over a deeper one. Each recursive FindToken that hits runs
            // twice, once to test and once to return.
            if (IsTokenTheSame(this, id))
                return this;

            // ToExpression is tested right after the start expression.
            if (IsTokenTheSame(Expression, id))
                return Expression;

            if (IsTokenTheSame(ToExpression, id))
                return ToExpression;

            // The loop variable is tested only after both bound expressions.
            if (IsTokenTheSame(Ident, id))
                return Ident;

            if (IsTokenTheSame(OptionalExpresssion, id))
                return OptionalExpresssion;

            if (IsTokenTheSame(BlockStatements, id))
                return BlockStatements;

            if (Expression?.FindToken(id) != null)
                return Expression.FindToken(id);

            if (ToExpression?.FindToken(id) != null)
                return ToExpression.FindToken(id);

            if (Ident?.FindToken(id) != null)
                return Ident.FindToken(id);

            if (OptionalExpresssion?.FindToken(id) != null)
                return OptionalExpresssion.FindToken(id);

            if (BlockStatements?.FindToken(id) != null)
                return BlockStatements.FindToken(id);

            // Null means no token with this id lies anywhere in this loop.
            return null;
        }

        #endregion
    }
}
