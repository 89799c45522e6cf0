/*
 * Groups a sequence of statements into one block node, keeping the enumerable it receives by
 * reference. It serializes that enumerable after the base data, and FindToken matches its own Id
 * and then searches the statements in order.
 */
using System;
using System.Collections.Generic;
using System.Runtime.Serialization;

using VBScriptParser;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class BlockStmt : Statement, ISerializable
    {
        readonly IEnumerable<Statement> _statements;

        public BlockStmt(IEnumerable<Statement> statements)
        {
            _statements = statements;
        }

        #region ISerializable Members

        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            base.GetObjectData(info, context);
            info.AddValue("_statements", _statements);
        }

        public BlockStmt(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            _statements = info.GetValue("_statements", typeof(IEnumerable<Statement>)) as IEnumerable<Statement>;
        }

        #endregion

        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id))
            {
                return this;
            }
            // The first statement that contains the id wins, and null entries are skipped.
            foreach (var stat in _statements)
            {
                if (stat != null && stat.FindToken(id) != null)
                {
                    return stat.FindToken(id);
                }
            }
            return null;
        }
    }
}
