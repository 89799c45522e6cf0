/*
 * Holds a ReDim statement: one keyword token and the list of declarations. The plain rule passes
 * the Redim keyword, while the Preserve rule drops Redim with its tilde and passes Preserve
 * instead, so RedimType tells the two forms apart. ToString prints "REDIM ", then "PRESERVE " for
 * the second form, then each declaration's text back to back. FindToken compares Id values
 * directly.
 */
using System;
using bsn.GoldParser.Semantic;
using System.Runtime.Serialization;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class RedimStatement : Statement,ISerializable
    {
        public KeywordToken RedimType { get; set; }
        public Sequence<RedimDecl> RedimDeclExpressions { get; set; }

        [Rule("<RedimStmt>   ::= Redim <RedimDeclList> ~<NL>")]
        [Rule("<RedimStmt>   ::= ~Redim Preserve <RedimDeclList> ~<NL>")]
        public RedimStatement(KeywordToken redim, Sequence<RedimDecl> declList)
        {
            // For the Preserve form this is the Preserve keyword, not Redim.
            RedimType = redim;
            RedimDeclExpressions = declList;
        }

        public override string ToString()
        {
            var temp=string.Empty;
            foreach (var declaration in RedimDeclExpressions)
            {
                temp+=declaration.ToString();
            }
            // The comparison ignores case, so any spelling of Preserve counts; declarations "a
            // (5)" and "b (2)", each ending in a newline, give "REDIM PRESERVE a (5)", a newline,
            // "b (2)" and a newline.
            return "REDIM " + (string.Equals(RedimType.Value, "PRESERVE", StringComparison.CurrentCultureIgnoreCase) ? "PRESERVE " : string.Empty) + temp;
        }

        public void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("RedimType", RedimType);
            info.AddValue("RedimDeclExpressions", RedimDeclExpressions);
        }

        public RedimStatement(SerializationInfo info, StreamingContext context):base(info,context)
        {
            RedimType = info.GetValue("RedimType", typeof (KeywordToken)) as KeywordToken;
            RedimDeclExpressions = info.GetValue("RedimDeclExpressions", typeof(Sequence<RedimDecl>)) as Sequence<RedimDecl>;
        }

        public override VBToken FindToken(int id)
        {
            // Ids are compared on this node and both children before the search goes inside the
            // keyword and then the declaration list.
            if (Id == id)
            {
                return this;
            }
            if (RedimType != null && RedimType.Id == id)
            {
                return RedimType;
            }
            if (RedimDeclExpressions != null && RedimDeclExpressions.Id == id)
            {
                return RedimDeclExpressions;
            }
            if (RedimType?.FindToken(id) != null)
            {
                return RedimType.FindToken(id);
            }
            return RedimDeclExpressions?.FindToken(id) ?? null;
        }
    }
}
