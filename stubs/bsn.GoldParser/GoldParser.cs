// Stand-in for the bsn GOLD parser engine (assembly bsn.GoldParser), which isn't served here.
// It holds only the types and members that VBScriptParser (part 210) calls. It has no parser engine
// and reads no compiled grammar: CompiledGrammar.Load finds no grammar resource (VBScriptSimple.egt
// isn't in the tree), and SemanticTypeActions.Initialize then throws InvalidOperationException,
// which VBParser turns into its "not initialized" error path.
using System;
using System.IO;

namespace bsn.GoldParser.Grammar
{
    /// <summary>
    /// A compiled grammar read from an assembly resource.
    /// </summary>
    public sealed class CompiledGrammar
    {
        private CompiledGrammar()
        {
        }

        /// <summary>
        /// Looks up the resource <paramref name="name"/> in the namespace of <paramref name="bindingType"/>;
        /// returns null when the assembly doesn't hold it.
        /// </summary>
        public static CompiledGrammar Load(Type bindingType, string name)
        {
            using (Stream stream = bindingType.Assembly.GetManifestResourceStream(bindingType, name))
            {
                return stream == null ? null : new CompiledGrammar();
            }
        }
    }

    /// <summary>
    /// A grammar symbol as shown in parse error reports.
    /// </summary>
    public sealed class Symbol
    {
        public string Kind { get; internal set; }
        public string Name { get; internal set; }

        public override string ToString()
        {
            return Name;
        }
    }
}

namespace bsn.GoldParser.Parser
{
    using bsn.GoldParser.Grammar;

    /// <summary>
    /// Outcome of a parse.
    /// </summary>
    public enum ParseMessage
    {
        Accept
    }

    /// <summary>
    /// Where a token stands in the source text.
    /// </summary>
    public struct TokenPosition
    {
        public int Line { get; internal set; }
        public int Column { get; internal set; }
        public int Index { get; internal set; }
    }

    public interface IToken
    {
        TokenPosition Position { get; }
        Symbol Symbol { get; }
    }
}

namespace bsn.GoldParser.Semantic
{
    using bsn.GoldParser.Grammar;
    using bsn.GoldParser.Parser;

    /// <summary>
    /// Base class of the tokens the semantic actions build.
    /// </summary>
    public abstract class SemanticToken : IToken
    {
        public TokenPosition Position { get; internal set; }
        public Symbol Symbol { get; internal set; }
    }

    /// <summary>
    /// Binds a grammar rule to the constructor it marks.
    /// </summary>
    [AttributeUsage(AttributeTargets.Constructor | AttributeTargets.Method, AllowMultiple = true)]
    public sealed class RuleAttribute : Attribute
    {
        public RuleAttribute(string rule)
        {
            Rule = rule;
        }

        public RuleAttribute(string rule, Type genericType) : this(rule)
        {
            GenericType = genericType;
        }

        public string Rule { get; private set; }
        public Type GenericType { get; private set; }
    }

    /// <summary>
    /// Binds a grammar terminal to the class or constructor it marks.
    /// </summary>
    [AttributeUsage(AttributeTargets.Class | AttributeTargets.Constructor | AttributeTargets.Method, AllowMultiple = true)]
    public sealed class TerminalAttribute : Attribute
    {
        public TerminalAttribute(string symbolName)
        {
            SymbolName = symbolName;
        }

        public string SymbolName { get; private set; }
    }

    /// <summary>
    /// The rule and terminal actions of <typeparamref name="T"/> for one grammar.
    /// </summary>
    public class SemanticTypeActions<T> where T : SemanticToken
    {
        private readonly CompiledGrammar grammar;

        public SemanticTypeActions(CompiledGrammar grammar)
        {
            this.grammar = grammar;
        }

        /// <summary>
        /// Binds the grammar to the actions. With no grammar loaded, and in this stand-in always,
        /// nothing can be bound; <paramref name="throwOnError"/> makes that an InvalidOperationException.
        /// </summary>
        public void Initialize(bool throwOnError)
        {
            if (throwOnError)
            {
                throw new InvalidOperationException(grammar == null
                    ? "The compiled grammar was not found in the assembly resources."
                    : "This bsn.GoldParser stand-in has no parser engine to bind the grammar.");
            }
        }
    }

    /// <summary>
    /// Runs the actions over a source text.
    /// </summary>
    public class SemanticProcessor<T> where T : SemanticToken
    {
        public SemanticProcessor(TextReader reader, SemanticTypeActions<T> actions)
        {
            throw new InvalidOperationException("The semantic actions are not initialized.");
        }

        public T CurrentToken { get; private set; }

        public ParseMessage ParseAll()
        {
            throw new InvalidOperationException("The semantic actions are not initialized.");
        }
    }
}
