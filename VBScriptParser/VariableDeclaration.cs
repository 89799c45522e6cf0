/*
 * Models a Dim statement with a first name and an optional list of further names. It prints itself
 * back as a DIM line, records every declared name in Parameters during the semantic check, and
 * searches its names in FindToken.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class VariableDeclaration : Statement, ISerializable
    {
        private readonly VBToken _varname;
        /// <summary>
        /// For "Dim a, b" this holds b followed by the empty end node from &lt;OtherVarsOpt&gt;;
        /// enumeration skips that node's null item, so only b is listed.
        /// </summary>
        private readonly Sequence<VBToken> _othervars;

        [Rule(@"<VarDecl> ::= ~Dim <VarName> <OtherVarsOpt> ~<NL>")]
        public VariableDeclaration(VBToken varname, Sequence<VBToken> othervars)
        {
            _varname = varname;
            _othervars = othervars;
        }

        /// <summary>
        /// Example: a with others [b, c] prints "DIM a, b, c" followed by a newline; with no others
        /// only "DIM a" is printed.
        /// </summary>
        public override string ToString()
        {
            var others = string.Empty;
            if (_othervars != null)
                foreach (var var in _othervars)
                {
                    others += ", " + var;
                }
            return "DIM " + _varname + (_othervars != null ? others : string.Empty) + Environment.NewLine;
        }

        /// <summary>
        /// Names are added to Parameters in source order, the Dim name first and then the others,
        /// before the base check's result is aggregated.
        /// </summary>
        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            var result = new CheckResult();
            Parameters.Add(_varname.ToString());
            if (_othervars != null)
                foreach (var token in _othervars)
                {
                    Parameters.Add(token.ToString());
                }

            return result.AggregateResult(base.CheckSemantic(whiteList,blackList));
        }

        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            info.AddValue("_varname", _varname);
            info.AddValue("_othervars", _othervars);
            base.GetObjectData(info, context);
        }

        public VariableDeclaration(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            _varname = info.GetValue("_varname", typeof (VBToken)) as VBToken;
            _othervars = info.GetValue("_othervars", typeof (Sequence<VBToken>)) as Sequence<VBToken>;
        }

        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id)) return this;
            if (IsTokenTheSame(_varname, id)) return _varname;
            if (IsTokenTheSame(_othervars, id)) return _othervars;
            if (_varname.FindToken(id) != null) return _varname.FindToken(id);
            if (_othervars != null && _othervars.FindToken(id) != null) return _othervars.FindToken(id);

            return null;
        }
    }
}
