/*
 * Models a VBScript If statement in two forms: the single-line form with one inline statement and
 * an optional inline else, or the block form ending in End If with a chain of ElseStmt nodes. The
 * condition, true statements, else chain and an optional comment after Then are kept as
 * properties. ToString prints them back, walking the else chain node by node. AddElement and
 * RemoveElement replace or drop the condition or comment in place, CheckSemantic gathers results
 * from all parts, and FindToken searches them by id.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [System.Serializable]
    public class IfStmt : Statement, ISerializable
    {
        #region Properties

        public Optional<Comment> OptionalComment { get; set; }
        public Optional<Statement> FalseStatement { get; set; }


        public Expression Expression { get; set; }
        public Sequence<Statement> TrueBlocks { get; set; }
        public ElseStmt FalseBlocks { get; set; }

        #endregion Properties

        #region Constructors

        /// <summary>
        /// The inline statement becomes a one-element true sequence, no comment or else chain is
        /// set, and the optional else statement is kept apart in FalseStatement.
        /// </summary>
        [Rule(@"<IfStmt> ::= ~If <Expr> ~Then <InlineStmt> <ElseOpt> ~<EndIfOpt> ~<NLOpt>")]
        // ReSharper disable once UnusedMember.Local
        public IfStmt(Expression expression, Statement assignStatement , Optional<Statement> elseStmt)
            : this(expression, null, null, new Sequence <Statement>(assignStatement), null)
        {
            FalseStatement = elseStmt;
        }
        [Rule(@"<IfStmt> ::= ~If <Expr> ~Then <NLOpt> <CommentOpt> ~<NLOpt> <BlockStmtList> <ElseStmtList> ~End ~If ~<NL>")]
        public IfStmt(Expression expression, Optional<Newline> belongsToIf, Optional<Comment> commentOptional, Sequence<Statement> trues, ElseStmt falses)
        {
            Expression = expression;
            TrueBlocks = trues;
            FalseBlocks = falses;

            // The comment stays on the If itself only when the newline placeholder is present but
            // empty. Otherwise, including the single-line constructor that passes null for both,
            // the comment goes to the true sequence's AddElement, anchored at its first statement.
            if (belongsToIf != null && !belongsToIf.HasValue)
            {
                OptionalComment = commentOptional;
            }
            else
            {
                trues.AddElement(TrueBlocks.FirstOrDefault(), commentOptional);
            }

        }

        #endregion Constructors 

        #region Methods

        public override string ToString()
        {
            // The comment follows THEN on the header line when set; it is null whenever it was
            // handed to the true block instead.
            string blocks = "IF " + Expression?.ToString() + " THEN" + (OptionalComment != null ? " " + OptionalComment.Value?.ToString() + Environment.NewLine : Environment.NewLine);
            

            if (TrueBlocks != null)
            {
                foreach (var ifstatment in TrueBlocks)
                {
                    blocks += "   " + ifstatment;
                }
                if (FalseBlocks != null)
                {
                    // change makes the first pass use FalseBlocks itself, and each later pass
                    // steps to the next ElseStatement first. For If a Then x ElseIf b Then y Else
                    // z, the chain is a node with b and y linking to a node with no condition and
                    // z. Pass one prints ELSEIf b THEN and y; pass two advances and prints ELSE
                    // and z; the loop then stops because that node has no successor.
                    bool change = true;
                    var elseIfStmt = FalseBlocks;
                    do
                    {
                        if (elseIfStmt.ElseStatement != null && !change)
                        {
                            elseIfStmt = elseIfStmt.ElseStatement;
                        }

                        // A last else node with no condition and an empty body is not printed.
                        if (!elseIfStmt.FalseBlocks.Any() && elseIfStmt.Expression == null && elseIfStmt.ElseStatement == null)
                        {
                            break;
                        }
                        blocks += "ELSE" +
                                  (elseIfStmt.Expression != null
                                      ? "If " + elseIfStmt.Expression?.ToString() + " THEN"
                                      : string.Empty) +
                                  (elseIfStmt.OptionalComment != null && elseIfStmt.OptionalComment.HasValue
                                      ? " " + elseIfStmt.OptionalComment.Value?.ToString()
                                      : string.Empty);
                        blocks += Environment.NewLine;

                        // Branch statements are indented by three spaces, and no newline is
                        // inserted between them here.
                        foreach (var elsestatment in elseIfStmt.FalseBlocks)
                        {
                            blocks += "   " + elsestatment;
                        }
                        change = false;
                    } while (elseIfStmt.ElseStatement != null);
                    
                }
                // The inline else of the single-line form is printed after any else chain, and
                // only when the true block exists.
                if (FalseStatement != null && FalseStatement.HasValue)
                {
                    blocks += "ELSE";
                    blocks += " " + FalseStatement.Value?.ToString();
                    
                }
            }
            // Every form, the single-line one included, closes with END IF and a blank line.
            blocks += "END IF" + Environment.NewLine + Environment.NewLine;
            return blocks;
        }

        /// <summary>
        /// Only the comment and the condition can be removed, each when it is the given token; any
        /// other token is ignored.
        /// </summary>
        public override void RemoveElement(VBToken token)
        {
            if (OptionalComment != null && OptionalComment.Value == token)
            {
                OptionalComment = null;
            }
            if (Expression == token)
            {
                Expression = null;
            }

            
        }

        public override void AddElement(VBToken followToken, VBToken addToken)
        {
            // A comment token replaces any existing comment with a new Comment built from its
            // text. This check runs independently of the condition check below, so one call may
            // change both.
            if (addToken is Optional<Comment>)
            {
                OptionalComment = new Optional<Comment>(new Comment(addToken.ToString()));
            }

            // When the anchor is the current condition, the new token takes its place: it is used
            // as is if it is an Expression, and otherwise wrapped as a BrickExpression with an ID
            // of its text and an empty argument sequence.
            if (followToken == Expression)
            {
                Expression = addToken as Expression ??
                             new BrickExpression(new ID(addToken.ToString()), new Sequence<Expression>());
            }

        }

        public override CheckResult CheckSemantic(List<string> whiteList, List<string> blackList)
        {
            CheckResult result = new CheckResult();

            // The check order is the condition, each true statement, the else chain as one unit,
            // the inline else, and finally the base statement check.
            if (Expression != null)
            {
                result.AggregateResult(Expression.CheckSemantic(whiteList, blackList));
            }

            if (TrueBlocks != null)
            {
                foreach (var ifstatment in TrueBlocks)
                {
                    result.AggregateResult(ifstatment.CheckSemantic(whiteList, blackList));
                }
            }
            if (FalseBlocks != null)
            {
                result.AggregateResult(FalseBlocks.CheckSemantic(whiteList, blackList));
            }
            if (FalseStatement != null)
            {
                result.AggregateResult(FalseStatement.CheckSemantic(whiteList, blackList));
            }

            return result.AggregateResult(base.CheckSemantic(whiteList, blackList));
        }

        #endregion Methods

        #region Implementation of ISerializable

        /// <summary>
        /// Populates a <see cref="T:System.Runtime.Serialization.SerializationInfo"/> with the data needed to serialize the target object.
        /// </summary>
        /// <param name="info">The <see cref="T:System.Runtime.Serialization.SerializationInfo"/> to populate with data.</param><param name="context">The destination (see <see cref="T:System.Runtime.Serialization.StreamingContext"/>) for this serialization.</param><exception cref="T:System.Security.SecurityException">The caller does not have the required permission.</exception>
        public new void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            // These keys must match the ones read by the serialization constructor below.
            base.GetObjectData(info, context);
            info.AddValue("OptionalComment", OptionalComment);
            info.AddValue("FalseStatement", FalseStatement);
            info.AddValue("Expression", Expression);
            info.AddValue("TrueBlocks", TrueBlocks);
            info.AddValue("FalseBlocks", FalseBlocks);
        }

        /// <summary>
        /// Initializes a new instance of the IfStmt class with serialized data.
        /// </summary>
        /// <param name="info">The SerializationInfo that holds the serialized object data about the exception being thrown.</param>
        /// <param name="context">The StreamingContext that contains contextual information about the source or destination.</param>
        public IfStmt(SerializationInfo info, StreamingContext context)
            : base(info, context)
        {
            // Each stored value comes back through an as cast, so a value of another type yields
            // null.
            OptionalComment = info.GetValue("OptionalComment", typeof(Optional<Comment>)) as Optional<Comment>;
            FalseStatement = info.GetValue("FalseStatement", typeof (Optional<Statement>)) as Optional<Statement>;
            Expression = info.GetValue("Expression", typeof(Expression)) as Expression;
            TrueBlocks = info.GetValue("TrueBlocks", typeof(Sequence<Statement>)) as Sequence<Statement>;
            FalseBlocks = info.GetValue("FalseBlocks", typeof(ElseStmt)) as ElseStmt;
        }

        #endregion Implementation of ISerializable

        #region Overrrides of VBToken

        public override VBToken FindToken(int id)
        {
            // Immediate parts are matched by id before any part is searched inside, so the
            // shallowest match in this fixed order is returned.
            if (IsTokenTheSame(this, id))
                return this;
            if (IsTokenTheSame(OptionalComment, id))
                return OptionalComment;
            if (IsTokenTheSame(FalseStatement, id))
                return FalseStatement;
            if (IsTokenTheSame(Expression, id))
                return Expression;
            if (IsTokenTheSame(TrueBlocks, id))
                return TrueBlocks;
            if (IsTokenTheSame(FalseBlocks, id))
                return FalseBlocks;

            if (OptionalComment?.FindToken(id) != null)
                return OptionalComment.FindToken(id);
            if (FalseStatement?.FindToken(id) != null)
                return FalseStatement.FindToken(id);
            if (Expression?.FindToken(id) != null)
                return Expression.FindToken(id);
            if (TrueBlocks?.FindToken(id) != null)
                return TrueBlocks.FindToken(id);
            if (FalseBlocks?.FindToken(id) != null)
                return FalseBlocks.FindToken(id);

            return null;
        }

        #endregion
    }
}
