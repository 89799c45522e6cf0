/*
 * Models the arms of a Select Case block as a singly linked chain of nodes. Each node holds its
 * match expressions, its block of statements and the next arm. The grammar builds the chain
 * right-recursively: a Case node links to the node for the rest of the list, a Case Else node ends
 * the chain, and the empty production yields a node with everything null. CheckSemantic,
 * serialization and FindToken all follow NextCaseStatement, so the whole chain is processed from
 * its first arm.
 */
using System;
using System.Collections.Generic;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class CaseStatement : Statement, ISerializable
    {
        /// <summary>
        /// The statements run when this arm matches. Null only on the node produced by the empty
        /// production.
        /// </summary>
        public Sequence<Statement> BlockStatements { get; set; }

        /// <summary>
        /// The values this arm matches. Null for Case Else and for the empty terminator.
        /// </summary>
        public Sequence<Expression> Expressions { get; set; }

        /// <summary>
        /// The following arm. Null on the last node of the chain.
        /// </summary>
        public CaseStatement NextCaseStatement { get; set; }

        /// <summary>
        /// Chains to the Case Else constructor with a null block, so all three properties end up
        /// null.
        /// </summary>
        [Rule(@"<CaseStmtList> ::= ")]
        public CaseStatement()
            : this(null)
        { }

        /// <summary>
        /// Case Else passes null expressions and a null next arm, so it always ends the chain.
        /// </summary>
        [Rule(@"<CaseStmtList>   ::= ~Case ~Else ~<NLOpt> <BlockStmtList>")]
        public CaseStatement(Sequence<Statement> blockStatements)
            : this(null, blockStatements, null)
        { }

        [Rule(@"<CaseStmtList>   ::= ~Case <RenverelExprList> ~<NLOpt> <BlockStmtList> <CaseStmtList>")]
        public CaseStatement(Sequence<Expression> expressions, Sequence<Statement> blockStatements, CaseStatement caseStatement)
        {
            Expressions = expressions;
            BlockStatements = blockStatements;
            NextCaseStatement = caseStatement;
        }

        /// <summary>
        /// Checks this arm's statements first, then its expressions, then the following arms
        /// recursively. Recursion depth therefore grows with the number of arms.
        /// </summary>
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var result = new CheckResult();

            if (BlockStatements != null)
            {
                foreach (var statement in BlockStatements)
                {
                    result.AggregateResult(statement.CheckSemantic(whiteList, blackList));
                }
            }

            if (Expressions != null)
            {
                foreach (var expression in Expressions)
                {
                    result.AggregateResult(expression.CheckSemantic(whiteList, blackList));
                }
            }

            if (NextCaseStatement != null)
                result.AggregateResult(NextCaseStatement.CheckSemantic(whiteList, blackList));

            return result.AggregateResult(base.CheckSemantic(whiteList, blackList));
        }

        #region ISerializable Members

        /// <summary>
        /// NextCaseStatement is stored as a nested object, so serializing the first arm carries the
        /// whole remaining chain.
        /// </summary>
        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);

            info.AddValue("BlockStatements", BlockStatements);
            info.AddValue("Expressions", Expressions);
            info.AddValue("NextCaseStatement", NextCaseStatement);

        }

        public CaseStatement(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            BlockStatements = info.GetValue("BlockStatements", typeof(Sequence<Statement>)) as Sequence<Statement>;
            Expressions = info.GetValue("Expressions", typeof(Sequence<Expression>)) as Sequence<Expression>;
            NextCaseStatement = info.GetValue("NextCaseStatement", typeof(CaseStatement)) as CaseStatement;
        }
        #endregion

        /// <summary>
        /// Looks at this node and its direct parts first, then searches recursively into the block,
        /// the expressions and the following arms, in that order. Returns null when nothing
        /// matches.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id, false))
            {
                return this;
            }
            else if (IsTokenTheSame(BlockStatements, id, false))
            {
                return BlockStatements;
            }
            else if (IsTokenTheSame(Expressions, id, false))
            {
                return Expressions;
            }
            else if (IsTokenTheSame(NextCaseStatement, id, false))
            {
                return NextCaseStatement;
            }
            else
            {
                if (BlockStatements != null && BlockStatements.FindToken(id) != null)
                    return BlockStatements.FindToken(id);
                else if (Expressions != null && Expressions.FindToken(id) != null)
                    return Expressions.FindToken(id);
                else if (NextCaseStatement != null && NextCaseStatement.FindToken(id) != null)
                    return NextCaseStatement.FindToken(id);
            }
            return null;
        }
    }
}
