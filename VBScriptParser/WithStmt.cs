/*
 * Models a With block: the expression it acts on and the statements between With and End With.
 * ToString rebuilds the block as WITH, the expression, the statements and END WITH. CheckSemantic
 * checks the expression, then each statement in order, then the base. FindToken compares direct
 * children by id before searching their subtrees.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class WithStmt : Statement, ISerializable
    {
        public Expression Expression { get; set; }
        /// <summary>
        /// Built from &lt;BlockStmtList&gt;, whose last node comes from the empty rule and has a
        /// null item that enumeration skips.
        /// </summary>
        public Sequence<Statement> BlockStmts { get; set; }

        [Rule(@"<WithStmt> ::= ~With <Expr> ~<NL> <BlockStmtList> ~End ~With ~<NL>")]
        public WithStmt(Expression expression, Sequence<Statement> blockStmts)
        {
            Expression = expression;
            BlockStmts = blockStmts;
        }

        /// <summary>
        /// Each statement gets a single leading space and no separator of its own, so line breaks
        /// come from each statement's own text, as with DIM lines.
        /// </summary>
        public override string ToString()
        {
            var blocks = string.Empty;

            foreach (var block in BlockStmts)
                blocks += " " + block;
            return "WITH " + Expression + Environment.NewLine +
                   blocks +
                   " END WITH" + Environment.NewLine;
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var result = new CheckResult();
            if (Expression != null)
                result.AggregateResult(Expression.CheckSemantic(whiteList, blackList));
            if (BlockStmts != null)
                foreach (var statement in BlockStmts)
                {
                    result.AggregateResult(statement.CheckSemantic(whiteList, blackList));
                }

            return result.AggregateResult(base.CheckSemantic(whiteList,blackList));
        }

        /// <summary>
        /// Base data is written first and the two children after it, under keys that the
        /// constructor below reads back.
        /// </summary>
        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);

            info.AddValue("Expression", Expression);
            info.AddValue("BlockStmts", BlockStmts);
        }

        public WithStmt(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            Expression = info.GetValue("Expression", typeof(Expression)) as Expression;
            BlockStmts = info.GetValue("BlockStmts", typeof(Sequence<Statement>)) as Sequence<Statement>;
        }

        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id)) return this;
            if (IsTokenTheSame(Expression, id)) return Expression;
            if (IsTokenTheSame(BlockStmts, id)) return BlockStmts;

            if (Expression != null && Expression.FindToken(id) != null) return Expression.FindToken(id);
            if (BlockStmts != null && BlockStmts.FindToken(id) != null) return BlockStmts.FindToken(id);

            return null;
        }
    }
}
