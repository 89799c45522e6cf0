/*
 * One array entry of a ReDim: the identifier and its list of bound expressions. ToString writes
 * them as "name (a,b)" followed by a newline, and RedimStatement joins these texts into the
 * statement. Its semantic check returns null, and FindToken looks at the direct children first,
 * then inside the identifier, then inside the expression list.
 */
using System;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class RedimDecl : Declaration, System.Runtime.Serialization.ISerializable
    {
        public ID Ident{ get; set; }
        public Sequence<Expression> Expressions{ get; set; }

        [Rule("<RedimDecl> ::= <ExtendedID> ~'(' <RenverelExprList> ~')'")]
        public RedimDecl(VBToken id, Sequence<Expression> expressions)
        {
            // The "as" cast leaves Ident null when the parsed <ExtendedID> token is not an ID, and
            // ToString then prints an empty name before the parenthesis.
            Ident = id as ID;
            Expressions = expressions;
        }

        public override string ToString()
        {
            var temp = string.Empty;
            foreach (var expression in Expressions)
            {
                temp += expression + ",";
            }
            // Every expression was followed by a comma and this cuts the last one: bounds 10 and 5
            // give "10,5," then "10,5", so the result is "arr (10,5)" plus a newline.
            temp = temp.Substring(0, temp.Length - 1);
            return Ident+" (" + temp + ")"+Environment.NewLine;
        }

        public override CheckResult CheckSemantic(System.Collections.Generic.List<string> whiteList, System.Collections.Generic.List<string> blackList)
        {
            return null;
        }

        public void GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("Ident",Ident);
            info.AddValue("Expressions",Expressions);
        }

        public RedimDecl(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context):base(info,context)
        {
            Ident= info.GetValue("Ident", typeof (ID)) as ID;
            Expressions = info.GetValue("Expressions", typeof(Sequence<Expression>)) as Sequence<Expression>;
        }

        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id))
            {
                return this;
            }
            if (IsTokenTheSame(Ident, id))
            {
                return Ident;
            }
            if (IsTokenTheSame(Expressions, id))
            {
                return Expressions;
            }
            if (Ident?.FindToken(id) != null)
            {
                return Ident.FindToken(id);
            }
            return Expressions?.FindToken(id) ?? null;
        }
    }
}
