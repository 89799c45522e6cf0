/*
 * Models Select Case as the tested expression plus one CaseStatement built from <CaseStmtList>.
 * ToString rebuilds "SELECT CASE" with the expression, the CaseStatement's block statements each
 * prefixed by a space and separated by commas, and "END SELECT". The semantic check gathers
 * results from the expression, the case statement and the base check, skipping parts that are
 * null. FindToken checks itself and both children by id before searching inside each.
 */
using System;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class SelectStatement : Statement, System.Runtime.Serialization.ISerializable
    {
        [Rule("<SelectStmt>   ::= ~Select ~Case <Expr> ~<NL> <CaseStmtList> ~End ~Select ~<NL>")]
        public SelectStatement(Expression expression,CaseStatement caseStatements )
        {
            Expression = expression;
            CaseStatement = caseStatements;
        }

        public override string ToString()
        {
            string temp = "";
            foreach (var statement in CaseStatement.BlockStatements)
            {
                temp += " " + statement + ",";
            }
            // This cuts the final comma: blocks x and y give " x, y," then " x, y", so the text is
            // "SELECT CASE e", a newline, " x, y END SELECT" and a newline.
            temp = temp.Substring(0, temp.Length - 1);
            return "SELECT CASE " + Expression + Environment.NewLine + temp +" END SELECT"+ Environment.NewLine;
        }

        public Expression Expression { get; set; }
        public CaseStatement CaseStatement { get; set; }

        public override CheckResult CheckSemantic(System.Collections.Generic.List<string> whiteList, System.Collections.Generic.List<string> blackList)
        {
            // The order is the tested expression, then the case blocks, then the base check.
            CheckResult groupResult = new CheckResult();
            if (Expression != null)
            {
                groupResult.AggregateResult(Expression.CheckSemantic(whiteList, blackList));
            }
            if (CaseStatement != null)
            {
                groupResult.AggregateResult(CaseStatement.CheckSemantic(whiteList, blackList));
            }
            return groupResult.AggregateResult(base.CheckSemantic(whiteList,blackList));
        }

        public void GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("Expression",Expression);
            info.AddValue("CaseStatement",CaseStatement);
        }

        public SelectStatement(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context):base(info,context)
        {
            Expression = info.GetValue("Expression", typeof (Expression)) as Expression;
            // The "as" casts leave either part null if the stored value is missing or of another
            // type, and the semantic check then skips that part.
            CaseStatement = info.GetValue("CaseStatement", typeof (CaseStatement)) as CaseStatement;
        }

        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id))
            {
                return this;
            }
            if (IsTokenTheSame(Expression, id))
            {
                return Expression;
            }
            if (IsTokenTheSame(CaseStatement, id))
            {
                return CaseStatement;
            }
            if (Expression?.FindToken(id) != null)
            {
                return Expression.FindToken(id);
            }
            // Searches inside the expression before the case statement, returning the first match
            // or null.
            return CaseStatement?.FindToken(id) ?? null;
        }

    }
}
