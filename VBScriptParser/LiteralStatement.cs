/*
 * Wraps a constant expression as a statement whose text is the expression followed by one space.
 * ConvertStatementToExpression turns that text back into a typed literal: a BoolLiteral, an
 * IntLiteral, or a StringLiteral when neither parse succeeds. The statement's own semantic check
 * returns null, and FindToken searches itself, then the wrapped expression, then inside it.
 */
using System;
using System.Collections.Generic;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class LiteralStatement : Statement, ISerializable
    {
        public Expression Expression;

        [Rule("<LiteralStatement>::= <ConstExpr>")]
        public LiteralStatement(Expression literalExpression)
        {
            Expression = literalExpression;
        }

        public override string ToString()
        {
            return Expression+" ";
        }

        public Expression ConvertStatementToExpression()
        {
            bool b;
            const string strB = "\"";
            // Quotes are stripped so a quoted "42" or "true" is still typed by its content; the
            // trailing space from ToString does no harm because bool.TryParse and int.TryParse
            // both skip surrounding whitespace.
            var str = ToString().Replace(strB, "");
            if (bool.TryParse(str, out b))
            {
                return b
                    ? new BoolLiteral(new KeywordToken("True"))
                    : new BoolLiteral(new KeywordToken("False"));
            }
            int intB;
            if (int.TryParse(str, out intB))
            {
                // Example: text "\"42\" " becomes str "42 ", parses to 42, and yields
                // IntLiteral("42").
                return new IntLiteral(intB.ToString());
            }
            //default
            return new StringLiteral(ToString());
        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            return null;
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("Expression",Expression);
        }

        public LiteralStatement(SerializationInfo info, StreamingContext context):base(info,context)
        {
            Expression = info.GetValue("Expression", typeof (Expression)) as Expression;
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
            return Expression?.FindToken(id) ?? null;
        }
    };
}
