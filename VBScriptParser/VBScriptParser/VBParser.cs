/*
 * Wraps the GOLD parser engine for VBScript text, loading a static compiled grammar and its
 * semantic actions once and reusing them for every call. Parse turns source into a
 * Sequence<Statement> tree of VBToken nodes, and ParseLocalFunction scans that sequence for
 * LocalFunction calls. CheckError reports where parsing fails, CheckParseResult compares source
 * with regenerated text, and CheckTokensAgainstWhiteAndBlacklist runs each statement's semantic
 * check. Parse and CheckError call Init first and stop if it reports an error.
 */
using System;
using System.Collections.Generic;
using System.IO;

using bsn.GoldParser.Grammar;
using bsn.GoldParser.Parser;
using bsn.GoldParser.Semantic;

using VBScriptParser.ParserLogic;

namespace VBScriptParser
{
    public class VBParser
    {
        private static CompiledGrammar _grammar;
        private static SemanticTypeActions<VBToken> _actions;
        private const string compiledGrammer = "VBScriptSimple";

        /// <summary>
        /// Loads VBScriptSimple.egt with VBToken as the binding type and initializes the semantic
        /// actions, returning null on success or the error text. After an initialization failure
        /// _grammar is reset so the next call retries, and once loading succeeds, later calls do
        /// nothing.
        /// </summary>
        private static string Init()
        {
            const bool ThrowException = true;

            if (_grammar == null)
            {
                _grammar = CompiledGrammar.Load(typeof(VBToken), compiledGrammer + ".egt");

                _actions = new SemanticTypeActions<VBToken>(_grammar);

                try
                {
                   _actions.Initialize(ThrowException);
                }
                catch (InvalidOperationException e)
                {
                    _grammar = null;
                    Console.Write(e.Message);
                    return e.Message;
                }
            }
            return null;
        }

        /// <summary>
        /// Returns null when the grammar cannot be initialized, or when parsing does not end with a
        /// Sequence&lt;Statement&gt; as the current token. Unless isExpression is set, a trailing
        /// newline is appended so the last statement is terminated like the others.
        /// </summary>
        public static Sequence<Statement> Parse(string prg, bool isExpression = false)
        {
            if (!string.IsNullOrWhiteSpace(Init()))
            {
                return null;
            }

            if (!isExpression && !prg.EndsWith(Environment.NewLine))
            {
                prg += Environment.NewLine;
            }

            SemanticProcessor<VBToken> process;

            process = new SemanticProcessor<VBToken>(new StringReader(prg), _actions);

            process.ParseAll();
            return process.CurrentToken as Sequence<Statement>;
        }

        /// <summary>
        /// Holds the arguments of one LocalFunction call, in call order, as their ToString text.
        /// </summary>
        public class LocalFunctionData
        {
            public string Actor;
            public string FunctionCode;
            public string P1;
            public string P2;
            public string P3;
        }

        public static List<LocalFunctionData> ParseLocalFunction(string prg)
        {
            var retval = new List<LocalFunctionData>();
            Sequence<Statement> tokens = Parse(prg);
            if (tokens == null)
            {
                return retval;
            }

            // Only top-level BrickFunction tokens named LocalFunction are used. The first five
            // arguments fill Actor, FunctionCode, P1, P2 and P3; extras are ignored and missing
            // ones stay null, so LocalFunction(a, 7, x) gives Actor "a", FunctionCode "7" and P1
            // "x". An exception on one token skips just that token.
            foreach (var token in tokens)
            {
                try
                {
                    if (token is BrickFunction && ((BrickFunction)token).Identifier.ToString() == "LocalFunction")
                    {
                        var ld = new LocalFunctionData();

                        int index = 0;
                        foreach (var expr in ((BrickFunction)token).ExprList)
                        {
                            if (index == 0) {
                                ld.Actor = expr.ToString();
                            }
                            else if (index == 1)
                            {
                                ld.FunctionCode = expr.ToString();
                            }
                            else if (index == 2)
                            {
                                ld.P1 = expr.ToString();
                            }
                            else if (index == 3)
                            {
                                ld.P2 = expr.ToString();
                            }
                            else if (index == 4)
                            {
                                ld.P3 = expr.ToString();
                            }
                            index++;
                            if (index > 4)
                            {
                                break;
                            }
                        }
                        retval.Add(ld);
                    }
                }
                catch (Exception)
                {

                }
            }
            return retval;
        }

        public static Tuple<string, int> CheckError(string prg, bool checkWithNewline = false)
        {
            string initErrorMessage;
            initErrorMessage = Init();

            if (!string.IsNullOrWhiteSpace(initErrorMessage))
            {
                return new Tuple<string, int>(initErrorMessage, -1);
            }

            SemanticProcessor<VBToken> process;
            if (!checkWithNewline)
            {
                process = new SemanticProcessor<VBToken>(new StringReader(prg), _actions);
            }
            else
            {
                process = new SemanticProcessor<VBToken>(new StringReader(prg + Environment.NewLine), _actions);
            }

            ParseMessage msg = process.ParseAll();
            if (msg == ParseMessage.Accept)
                return new Tuple<string, int>(string.Empty, -1);

            IToken tok = process.CurrentToken;
            return new Tuple<string, int>(
              "Error found on Line: " + tok.Position.Line +
              " At Colum: " + tok.Position.Column + " ( Index : " + tok.Position.Index + " )" + Environment.NewLine +
              "Error Type      : " + msg.ToString() + Environment.NewLine+
              "Kind of Symbol  : " + tok.Symbol.Kind + Environment.NewLine +
              "Last Symbol     : " + tok.Symbol + Environment.NewLine +
              "Location in Prg : ", tok.Position.Line - 1);
        }

        /// <summary>
        /// Strips spaces and line breaks from both texts and compares them ignoring case, so "X =
        /// 1" plus a newline matches "x=1"; tabs and other whitespace still count.
        /// </summary>
        public static bool CheckParseResult(string origPrg, string parsedPrg)
        {
            string newOrgPrg = origPrg.Replace(" ", "").Replace(Environment.NewLine, "").Replace("\n", "");
            string newParByPrg = parsedPrg.Replace(" ", "").Replace(Environment.NewLine, "").Replace("\n", "");
            return string.Equals(newOrgPrg, newParByPrg, StringComparison.CurrentCultureIgnoreCase);
        }

        public static CheckResult CheckTokensAgainstWhiteAndBlacklist(Sequence<Statement> statements, List<string> whitelist, List<string> blacklist)
        {
            var retval = new CheckResult();
            // Error starts as an empty list, so Result stays true unless a statement reports an
            // error. A null statement sequence, which Parse returns on failure, becomes one error.
            retval.Error = new List<string>();
            if (statements != null)
            {
                foreach (var stmt in statements)
                {
                    retval.AggregateResult(stmt.CheckSemantic(whitelist, blacklist));
                }
            }
            else
            {
                retval.Error.Add("Error: could not parse script");
            }
            return retval;
        }

    }
}
