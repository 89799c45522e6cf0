using System;
using System.Collections.Generic;
using VBScriptParser;
using VBScriptParser.ParserLogic;
using Xunit;

namespace VBScriptParser.Tests
{
    public class VBParserTests
    {
        [Fact]
        public void WithoutTheCompiledGrammarEveryCallTakesTheInitErrorPath()
        {
            // VBScriptSimple.egt isn't in the tree: Parse gives null, also on a second call.
            Assert.Null(VBParser.Parse("SetRelay Lamp1"));
            Assert.Null(VBParser.Parse("value = 1", true));
            Assert.Empty(VBParser.ParseLocalFunction("LocalFunction Lamp1, 1"));

            Tuple<string, int> error = VBParser.CheckError("SetRelay Lamp1", true);
            Assert.False(string.IsNullOrWhiteSpace(error.Item1));
            Assert.Equal(-1, error.Item2);

            CheckResult check = VBParser.CheckTokensAgainstWhiteAndBlacklist(
                VBParser.Parse("SetRelay Lamp1"), new List<string>(), new List<string>());
            Assert.False(check.Result);
            Assert.Equal(new[] { "Error: could not parse script" }, check.Error);
        }

        [Fact]
        public void ParseResultCompareIgnoresSpacesLineBreaksAndCaseButNotTabs()
        {
            Assert.True(VBParser.CheckParseResult("a = 1" + Environment.NewLine, "A=1"));
            Assert.False(VBParser.CheckParseResult("a\t= 1", "a = 1"));
        }

        [Fact]
        public void ALoopConditionIsWrittenOnTheLineOfItsOpeningKeyword()
        {
            var body = new Sequence<Statement>(new BrickFunction(new ID("SetRelay"), new Sequence<Expression>(new ID("Lamp1"))));

            var doWhile = new LoopStmt(new KeywordToken("Do"), new KeywordToken("While"), new ID("running"), body, null);
            var whileWend = new LoopStmt(new KeywordToken("While"), new ID("running"), body);

            Assert.StartsWith("Do While running" + Environment.NewLine, doWhile.ToString());
            Assert.StartsWith("While running" + Environment.NewLine, whileWend.ToString());
        }

        [Fact]
        public void NotIsWrittenAsNotAndIsNotKeepsItsIs()
        {
            var not = new SpecialExpr(new KeywordToken("Not"), new ID("running"));
            var isNot = new SpecialExpr(new ID("a"), new KeywordToken("Not"), new ID("b"));

            Assert.True(VBParser.CheckParseResult("Not running", not.ToString()));
            Assert.True(VBParser.CheckParseResult("a Is Not b", isNot.ToString()));
        }

        [Fact]
        public void CalledNamesMustBeWhitelistedAndIdArgumentsNotBlacklisted()
        {
            var statements = new Sequence<Statement>(
                new BrickFunction(new ID("SetRelay"), new Sequence<Expression>(new ID("Lamp1"))),
                new Sequence<Statement>(
                    new BrickFunction(new ID("Shell"), new Sequence<Expression>(new ID("Secret")))));

            CheckResult check = VBParser.CheckTokensAgainstWhiteAndBlacklist(
                statements, new List<string> { "setrelay" }, new List<string> { "SECRET" });

            Assert.False(check.Result);
            Assert.Equal(new[] { "keyword: 'Shell' is not whitelisted", "parameter: 'Secret' is blacklisted" }, check.Error);
            Assert.Equal(new[] { "keyword: 'SetRelay' whitelisted", "parameter: 'Lamp1' not blacklisted" }, check.Info);
        }
    }
}
