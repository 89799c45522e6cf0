using System;
using Xunit;

namespace SydaRio.Remoting.Client.Cli.Tests
{
    public class OptionParserTests
    {
        private FunctionArgument _function;
        private Argument _file;
        private Option _executable;
        private Option _noWait;

        private OptionParser Create() => OptionParser.Create("cli", new Element[]
        {
            _function = new FunctionArgument("function", "", new Value("run", "",
                _file = new Argument("configuration-file", ""),
                _executable = new Option("-x", "--executable", "SydaRio", ""),
                _noWait = new Option("-w", "--no-wait", null, "")),
                new Value("cancel", "")),
        });

        [Fact]
        public void Run_TakesTheFileAndTheOptionsInAnyOrder()
        {
            Create().Parse(new[] { "run", "-w", "a.pro", "--executable", "/opt/SydaRio.exe" });

            Assert.Equal(Function.Run, _function.Function);
            Assert.Equal("a.pro", _file.Value);
            Assert.Equal("/opt/SydaRio.exe", _executable.Value);
            Assert.True(_noWait.IsSet);
        }

        [Fact]
        public void UnknownFunction_LeavesFunctionNone()
        {
            Create().Parse(new[] { "start" });

            Assert.Equal(Function.None, _function.Function);
        }

        [Theory]
        [InlineData("run", "a.pro", "-x")]          // option without its value
        [InlineData("run")]                          // configuration file missing
        [InlineData("run", "a.pro", "b.pro")]        // argument too many
        public void BadCommandLine_Throws(params string[] args)
        {
            Assert.Throws<ArgumentException>(() => Create().Parse(args));
        }
    }
}
