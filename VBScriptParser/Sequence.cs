/*
 * Builds singly linked lists of parse-tree tokens from right-recursive grammar rules. A rule that
 * matches one element and a following list creates a node whose item is that element and whose
 * next is the already built tail. Empty rules create a node with a null item. Enumeration walks
 * the links and skips null items except in expression lists. RemoveElement, AddElement and
 * ReplaceToken edit the chain in place, and FindToken searches this node, its item and the rest of
 * the chain recursively.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.Serialization;
using bsn.GoldParser.Semantic;

namespace VBScriptParser.ParserLogic
{
    [Serializable]
    public class Sequence<T> : VBToken, IEnumerable<T>
        where T : VBToken, ISerializable
    {
        /// <summary>
        /// Null when the node comes from an empty rule or from a comma with no expression before
        /// it.
        /// </summary>
        private T item;
        private Sequence<T> next;

        [Rule(@"<GlobalStmtList> ::=", typeof(Statement))]
        [Rule(@"<BlockStmtList> ::= ", typeof(Statement))]
        [Rule(@"<RenverelExprList>  ::= ~','", typeof(Expression))]
        [Rule(@"<OtherVarsOpt>  ::= ", typeof(VBToken))]
        public Sequence() : this(null, null)
        {
        }

        [Rule(@"<RenverelExprList> ::= <Expr>", typeof(Expression))]
        [Rule(@"<RedimDeclList> ::= <RedimDecl>", typeof(RedimDecl))]
        public Sequence(T item) : this(item, null)
        {
        }

        /// <summary>
        /// Wraps a program's whole statement list in a head node with a null item, which
        /// enumeration of statement lists skips.
        /// </summary>
        [Rule(@"<Program>        ::= ~<NLOpt> <GlobalStmtList>", typeof(Statement))]
        [Rule(@"<RenverelExprList>  ::= ~',' <RenverelExprList>", typeof(Expression))]
        public Sequence(Sequence<T> next) : this(null, next)
        {
        }

        [Rule(@"<GlobalStmtList> ::= <GlobalStmt> <GlobalStmtList>", typeof(Statement))]
        [Rule(@"<BlockStmtList> ::= <BlockStmt> <BlockStmtList>", typeof(Statement))]
        [Rule(@"<RenverelExprList> ::= <Expr> ~',' <RenverelExprList>", typeof(Expression))]
        [Rule(@"<OtherVarsOpt>  ::= ~',' <VarName> <OtherVarsOpt>", typeof(VBToken))]
        [Rule(@"<RedimDeclList>  ::= <RedimDecl> ~',' <RedimDeclList>", typeof(RedimDecl))]
        public Sequence(T item, Sequence<T> next)
        {
            this.item = item;
            this.next = next;
        }

        public IEnumerator<T> GetEnumerator()
        {
            for (Sequence<T> node = this; node != null; node = node.next)
            {
                // Expression lists keep null items so an omitted argument still holds its
                // position: for "a,,b" the rules give a, then a null-item node from the bare
                // comma, then b, and all three are yielded.
                if (node.item != null || GetType() == typeof(Sequence<Expression>))
                    yield return node.item;
            }
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return GetEnumerator();
        }

        /// <summary>
        /// Removal copies the following node's item and link into the matching node. If the match
        /// is the last node, it is unlinked from the node before it; only a lone head node has its
        /// item set to null, which enumeration then skips for non-expression lists.
        /// </summary>
        public override void RemoveElement(VBToken token)
        {
            for (Sequence<T> prev = null, node = this; node != null; prev = node, node = node.next)
            {
                if (node.item == token)
                {
                    // Example for a→b→c: removing c unlinks it from b, while removing b copies c
                    // into b's node, giving a→c.
                    if (node.next == null && prev != null)
                    {
                        prev.next = null;
                        break;
                    }
                    node.item = node.next == null ? null : node.next.item;
                    node.next = node.next != null ? node.next.next : null;
                }
            }
        }

        public override void AddElement(VBToken followToken, VBToken addToken)
        {
            for (Sequence<T> node = this; node != null; node = node.next)
            {
                if (node.item != null && IsTokenTheSame(node.item, followToken))
                {
                    Sequence<T> newSequence = new Sequence<T>(node.item, node.next);
                    item = (T) addToken;
                    next = newSequence;
                    break;
                }
                // Inserts addToken after this node when it is the last one or when the next node's
                // item matches followToken, so a followToken that is never found appends at the
                // end.
                if (node.next == null || IsTokenTheSame(node.next.item, followToken))
                {
                    Sequence<T> otherSequence = new Sequence<T>((T) addToken, node.next);
                    node.next = otherSequence;
                    break;
                }
            }
        }

        public void ReplaceToken(VBToken replaceToken)
        {
            // Every node is checked, including the head, and the first matching item is replaced.
            for (Sequence<T> node = this; node != null; node = node.next)
            {
                if (node.item != null && IsTokenTheSame(node.item, replaceToken))
                {
                    node.item = (T) replaceToken;
                    break;
                }
            }
        }

        /// <summary>
        /// The keys "item" and "next" must match those read by the deserializing constructor below;
        /// the rest of the chain is stored through next.
        /// </summary>
        public override void GetObjectData(SerializationInfo info, StreamingContext context)
        {
            info.AddValue("item", item);
            info.AddValue("next", next);
            base.GetObjectData(info, context);
        }

        public Sequence(SerializationInfo info, StreamingContext context) : base(info, context)
        {
            item = (T) info.GetValue("item", typeof (T));
            next = info.GetValue("next", typeof (Sequence<T>)) as Sequence<T>;
        }

        /// <summary>
        /// Compares this node, its item and next by id before descending, first into the item's
        /// subtree and then along the rest of the chain.
        /// </summary>
        public override VBToken FindToken(int id)
        {
            if (IsTokenTheSame(this, id)) return this;
            if (IsTokenTheSame(item, id)) return item;
            if (IsTokenTheSame(next, id)) return next;
            if (item != null && item.FindToken(id) != null) return item.FindToken(id);
            if (next != null && next.FindToken(id) != null) return next.FindToken(id);

            return null;
        }
    }
}
