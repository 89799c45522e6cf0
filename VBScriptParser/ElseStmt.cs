/*
 * Models the Else and ElseIf tail of an If block as a linked chain. Each node holds an optional
 * condition, the statements of its branch, an optional comment and the next node. Else nodes have
 * a null condition and end the chain; the empty production yields an Else with an empty block.
 * ElseIf nodes link onward through ElseStatement. FalseStataments concatenates the branch
 * statements along the chain, while CheckSemantic, serialization and FindToken recurse through
 * ElseStatement.
 */
using System;
using System.Collections.Generic;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class ElseStmt : Statement, ISerializable
    {
        /// <summary>
        /// Resolves to the Sequence&lt;Statement&gt; overload, because that is an exact type match.
        /// The result is an Else with an empty block and a null condition and next node.
        /// </summary>
        [Rule(@"<ElseStmtList> ::=")]
        public ElseStmt()
            : this(new Sequence<Statement>())
        {
        }

        [Rule(@"<ElseStmtList> ::=~Else ~<NL> <BlockStmtList>")]
        public ElseStmt(Sequence<Statement> falseStatements)
            : this(null, null, falseStatements, null)
        { }

        [Rule(@"<ElseStmtList> ::= ~ElseIf <Expr> ~Then ~<NLOpt> <CommentOpt> ~<NLOpt> <BlockStmtList> <ElseStmtList>")]
        public ElseStmt(Expression expression, Optional<Comment> optionalComment, Sequence<Statement> falseStatements, ElseStmt elseStmts)
        {
            Expression = expression;
            FalseBlocks = falseStatements;
            ElseStatement = elseStmts;
            OptionalComment = optionalComment;
        }

        /// <summary>
        /// A single inline statement after Else is wrapped in a one-element block, with no
        /// condition.
        /// </summary>
        [Rule(@"<ElseStmtList> ::= ~Else <InlineStmt> ~<NL>")]
        public ElseStmt(Statement elseContent)
            : this(null, elseContent, null)
        { }

        [Rule(@"<ElseStmtList>    ::=  ~ElseIf <Expr> ~Then <InlineStmt> ~<NL> <ElseStmtList>")]
        public ElseStmt(Expression expression, Statement elseContent, ElseStmt elseStmt)
            : this(expression, null, new Sequence<Statement>(elseContent), elseStmt)
        {
        }
        public Expression Expression { get; set; }

        /// <summary>
        /// The branch statements. Every rule constructor leaves this non-null.
        /// </summary>
        public Sequence<Statement> FalseBlocks { get; set; }

        public ElseStmt ElseStatement { get; set; }

        public Optional<Comment> OptionalComment { get; set; }

        /// <summary>
        /// Joins each statement of this node and of every later node in the chain, each followed by
        /// a newline. Conditions are not included. For example, blocks [A] then [B, C] give A, B
        /// and C on consecutive lines. FalseBlocks must be non-null on every visited node, because
        /// foreach does not check for null.
        /// </summary>
        public String FalseStataments()
        {
            var result = "";
            foreach (var falseStatement in FalseBlocks)
            {
                result += falseStatement + Environment.NewLine;
            }
            if (ElseStatement == null)
                return result;
            var elseStatement = ElseStatement;
            do
            {
                foreach (var falseStatement in elseStatement.FalseBlocks)
                {
                    result += falseStatement + Environment.NewLine;
                }
                elseStatement = elseStatement.ElseStatement;

            } while (elseStatement != null);
            return result;
        }

        /// <summary>
        /// Only clears the optional comment, and only when the same reference is passed in. Any
        /// other token is ignored.
        /// </summary>
        public override void RemoveElement(VBToken token)
        {
            if (OptionalComment == token)
                OptionalComment = null;
        }

        /// <summary>
        /// Checks the branch statements first, then the condition, then the rest of the chain
        /// recursively, and finally the base check.
        /// </summary>
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var result = new CheckResult();

            if (FalseBlocks != null)
            {
                foreach (var statement in FalseBlocks)
                {
                    result.AggregateResult(statement.CheckSemantic(whiteList, blackList));
                }
            }
            if (Expression != null)
                result.AggregateResult(Expression.CheckSemantic(whiteList, blackList));

            if (ElseStatement != null)
                result.AggregateResult(ElseStatement.CheckSemantic(whiteList, blackList));
            return result.AggregateResult(base.CheckSemantic(whiteList, blackList));
        }

        #region ISerializable Members

        /// <summary>
        /// ElseStatement is stored as a nested object, so the rest of the chain is serialized with
        /// this node.
        /// </summary>
        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);

            info.AddValue("Expression", Expression);
            info.AddValue("FalseBlocks", FalseBlocks);
            info.AddValue("ElseStatement", ElseStatement);
            info.AddValue("OptionalComment", OptionalComment);

        }

        public ElseStmt(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            Expression = info.GetValue("Expression", typeof(Expression)) as Expression;
            FalseBlocks = info.GetValue("FalseBlocks", typeof(Sequence<Statement>)) as Sequence<Statement>;
            ElseStatement = info.GetValue("ElseStatement", typeof(ElseStmt)) as ElseStmt;
            OptionalComment = info.GetValue("OptionalComment", typeof(Optional<Comment>)) as Optional<Comment>;
        }
        #endregion

        /// <summary>
        /// Tries this node and its direct parts first, then searches recursively into the
        /// condition, the block, the next node and the comment, in that order. Returns null when
        /// nothing matches.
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
            else if (IsTokenTheSame(FalseBlocks, id, false))
            {
                return FalseBlocks;
            }
            else if (IsTokenTheSame(ElseStatement, id, false))
            {
                return ElseStatement;
            }
            else if (IsTokenTheSame(OptionalComment, id, false))
            {
                return OptionalComment;
            }
            else
            {
                if (Expression != null && Expression.FindToken(id) != null)
                    return Expression.FindToken(id);
                if (FalseBlocks != null && FalseBlocks.FindToken(id) != null)
                    return FalseBlocks.FindToken(id);
                else if (ElseStatement != null && ElseStatement.FindToken(id) != null)
                    return ElseStatement.FindToken(id);
                else if (OptionalComment != null && OptionalComment.FindToken(id) != null)
                    return OptionalComment.FindToken(id);
            }
            return null;
        }
    }
}
