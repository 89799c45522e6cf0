/*
 * Generic wrapper for grammar parts that may be absent, such as an optional newline, Else branch,
 * comment or Step expression. Empty rules build it through the parameterless constructor with
 * default(T), which is null because T must be a VBToken class, so HasValue is false; the other
 * rules pass in the parsed part. Semantic checks, serialization and FindToken reach the wrapped
 * value only when it is present.
 */
using System;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class Optional<T>: VBToken where T:VBToken,ISerializable
    {
        /// <summary>
        /// The type argument of each Rule attribute chooses the T that the parser uses for that
        /// nonterminal.
        /// </summary>
        [Rule("<NLOpt>     ::= ", typeof(Newline))]
        [Rule("<EndIfOpt>  ::= ", typeof(Newline))]
        [Rule("<ElseOpt>   ::= ", typeof(Statement))]
        [Rule("<CommentOpt> ::= ",typeof(Comment))]
        [Rule("<ChainCommentOpt> ::= ", typeof(Comment))]
        [Rule("<StepOpt>    ::= ",typeof(Expression))]
        public Optional():this(default(T))
        {
        }

        [Rule("<NLOpt>      ::= ~<NL>", typeof (Newline))]
        [Rule("<EndIfOpt>   ::= ~End ~If", typeof(Newline))]
        [Rule("<ElseOpt>    ::= ~Else <InlineStmt>", typeof(Statement))]
        [Rule("<CommentOpt>  ::= CommentLine", typeof(Comment))]
        [Rule("<ChainCommentOpt>  ::= ChainCommentStatement", typeof(Comment))]
        [Rule("<StepOpt>     ::= ~Step <Expr>", typeof(Expression))]
        public Optional(T value)
        {
            _value = value;
        }

        private readonly T _value;

        public T Value { get { return _value; } }

        /// <summary>
        /// HasValue is the only test the other members use to tell an empty rule from a filled one.
        /// </summary>
        public bool HasValue { get { return _value != null; } }

        public override CheckResult CheckSemantic(System.Collections.Generic.List<string> whiteList, System.Collections.Generic.List<string> blackList)
        {
            var result = new CheckResult();
            if (HasValue)
            {
                result.AggregateResult(_value.CheckSemantic(whiteList, blackList));
            }
            // The base check runs whether or not a value is present, after the value's own check.
            return result.AggregateResult(base.CheckSemantic(whiteList, blackList));
        }

        public override void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("_value", _value);
        }

        public Optional(SerializationInfo info, StreamingContext context):base(info,context)
        {
            // A null stored for an absent value comes back as null, so HasValue stays false after
            // deserialization.
            _value = info.GetValue("_value", typeof (T)) as T;
        }

        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id))
            {
                return this;
            }
            // The wrapped value is matched by id before the search goes inside it.
            if (IsTokenTheSame(_value, id))
            {
                return _value;
            }
            if (_value?.FindToken(id) != null)
            {
                return _value.FindToken(id);
            }
            return null;
        }
    }
}
