/*
 * Represents four loop forms and records which one was parsed in LoopType: 1 for Do…Loop, 2 for
 * While…WEnd, 3 for Do…Loop with a condition after Loop, and 0 for Do with the condition first.
 * Three rule constructors chain into the five-argument one and then set LoopType, while that
 * constructor leaves it at 0. ToString switches on LoopType to rebuild the text, the semantic
 * check walks the condition and body, and FindToken searches the children in a fixed order.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class LoopStmt : Statement, ISerializable
    {
        /// <summary>
        /// The keyword that opens the loop, Do or While depending on the rule.
        /// </summary>
        public KeywordToken BeginningLoopType { get; set; }
        /// <summary>
        /// The &lt;LoopType&gt; token before the condition; null for forms 1 and 2, which have
        /// none.
        /// </summary>
        public KeywordToken EndCondition { get; set; }
        public Expression Expression { get; set; }
        public Sequence<Statement> LoopStatements { get; set; }
        /// <summary>
        /// Serialized along with the tokens so that ToString picks the same branch after
        /// deserialization.
        /// </summary>
        public byte LoopType=0;

        [Rule("<LoopStmt> ::= Do ~<NL> <BlockStmtList> ~Loop ~<NL>")]
        public LoopStmt(KeywordToken keyword, Sequence<Statement> loopStatements)
            :this(keyword,null,null,loopStatements,null)
        {
            // Form 1 has neither condition nor EndCondition, so both stay null.
            LoopType = 1;
        }

        [Rule("<LoopStmt> ::= While <Expr> ~<NL> <BlockStmtList> ~WEnd ~<NL>")]
        public LoopStmt(KeywordToken keyword, Expression expression, Sequence<Statement> loopStatements)
            :this(keyword,null,expression,loopStatements,null)
        {
            // Form 2 keeps the condition in Expression but has no EndCondition.
            LoopType = 2;
        }

        [Rule("<LoopStmt> ::= Do ~<NL> <BlockStmtList> ~Loop <LoopType> <Expr> ~<NL>")]
        public LoopStmt(KeywordToken keyword, Sequence<Statement> loopStatements, VBToken keyword2, Expression expression)
            : this(keyword, keyword2 as KeywordToken, expression,loopStatements,null)
        {
            LoopType = 3;
        }

        /// <summary>
        /// The final &lt;NL&gt; in this rule has no tilde, so the parser passes it as the fifth
        /// argument, which the constructor does not use.
        /// </summary>
        [Rule("<LoopStmt> ::= Do <LoopType> <Expr> ~<NL> <BlockStmtList> ~Loop <NL>")]
        public LoopStmt(KeywordToken keyword1, VBToken keyword2, Expression expression, Sequence<Statement> loopStatements, VBToken ignored)
        {
            BeginningLoopType = keyword1;
            EndCondition = keyword2 as KeywordToken;
            Expression = expression;
            LoopStatements = loopStatements;
        }

        public override string ToString()
        {
            var temp = string.Empty;
            // Each body statement is indented two spaces and ends with a newline, so statements a
            // and b give "  a", newline, "  b", newline.
            temp = LoopStatements.Aggregate(temp, (current, statement) => current + ("  "+statement + Environment.NewLine));
            switch (LoopType)
            {
                case 1:
                    return BeginningLoopType.Value + Environment.NewLine + temp + " LOOP" + Environment.NewLine;
                case 2:
                    // A space separates the keyword from the condition.
                    return BeginningLoopType.Value + " " + Expression + Environment.NewLine + temp + " WEND" + Environment.NewLine;
                case 3:
                    // Form 3 prints the body first and the condition after " LOOP ", e.g. "Do",
                    // newline, the body, then " LOOP " plus the EndCondition keyword, a space and
                    // the expression.
                    return BeginningLoopType.Value + Environment.NewLine + temp +
                          " LOOP " + EndCondition.Value + " " + Expression + Environment.NewLine;
                default:
                    // The condition is written on the same line as the keywords, ahead of the
                    // body.
                    return BeginningLoopType.Value + " " + EndCondition.Value + " " + Expression + Environment.NewLine +
                        temp + " LOOP" + Environment.NewLine;
            }
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var groupResult = new CheckResult();
            // Forms 1 and 2 differ in which parts exist, so each part is checked only when
            // present; results are gathered from the condition, then each body statement, then the
            // base check.
            if (Expression != null)
            {
                groupResult.AggregateResult(Expression.CheckSemantic(whiteList, blackList));
            }
            if (LoopStatements != null)
            {
                foreach(var statement in LoopStatements)
                {
                    groupResult.AggregateResult(statement.CheckSemantic(whiteList, blackList));
                }
            }
            return groupResult.AggregateResult(base.CheckSemantic(whiteList,blackList));
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("LoopType", LoopType);
            info.AddValue("BeginningLoopType", BeginningLoopType);
            info.AddValue("EndCondition", EndCondition);
            info.AddValue("Expression", Expression);
            info.AddValue("LoopStatements", LoopStatements);
        }

        public LoopStmt(SerializationInfo info, StreamingContext context):base(info,context)
        {
            LoopType = info.GetByte("LoopType");
            BeginningLoopType = info.GetValue("BeginningLoopType", typeof (KeywordToken)) as KeywordToken;
            EndCondition = info.GetValue("EndCondition", typeof (KeywordToken)) as KeywordToken;
            Expression = info.GetValue("Expression", typeof(Expression)) as Expression;
            LoopStatements = info.GetValue("LoopStatements", typeof(Sequence<Statement>)) as Sequence<Statement>;
        }

        public override VBToken FindToken(int id)
        {
            // Looks for a direct id match on this node and each child first, and only then
            // recurses into the children in the same order, returning the first hit or null when
            // none matches.
            if (IsTokenTheSame(this, id))
            {
                return this;
            }
            if (IsTokenTheSame(BeginningLoopType, id))
            {
                return BeginningLoopType;
            }
            if (IsTokenTheSame(Expression, id))
            {
                return Expression;
            }
            if (IsTokenTheSame(EndCondition, id))
            {
                return EndCondition;
            }
            if (IsTokenTheSame(LoopStatements, id))
            {
                return LoopStatements;
            }
            if (BeginningLoopType?.FindToken(id) != null)
            {
                return BeginningLoopType.FindToken(id);
            }
            if (Expression?.FindToken(id) != null)
            {
                return Expression.FindToken(id);
            }
            if (EndCondition?.FindToken(id) != null)
            {
                return EndCondition.FindToken(id);
            }
            return LoopStatements?.FindToken(id) ?? null;
        }
    }
}
