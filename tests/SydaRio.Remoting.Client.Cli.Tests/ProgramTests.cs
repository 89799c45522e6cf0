using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace SydaRio.Remoting.Client.Cli.Tests
{
    /// <summary>
    /// Exit codes of the program. Runs that reach SydaRio start the program and the SydaRio
    /// stand-in as processes: the remoting client registers its IPC channel once per process.
    /// </summary>
    public class ProgramTests : IDisposable
    {
        // The code base, not the location: the test runner shadow-copies the test assemblies.
        private static readonly string Folder = Path.GetDirectoryName(new Uri(typeof(ProgramTests).Assembly.CodeBase).LocalPath);
        private static readonly string Cli = Path.Combine(Folder, "SydaRio.Remoting.Client.Cli.exe");
        private static readonly string SydaRio = Path.Combine(Folder, "SydaRio.exe");
        private readonly string _temp = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());

        public ProgramTests()
        {
            Directory.CreateDirectory(_temp);
        }

        public void Dispose()
        {
            Directory.Delete(_temp, true);
        }

        [Fact]
        public void BadOption_PrintsHelpAndExits2()
        {
            var (code, output) = Main("run", "a.pro", "--bogus");

            Assert.Equal(2, code);
            Assert.Contains("Invalid arguments: Unknown option '--bogus'.", output);
            Assert.Contains("Exit codes:", output);
        }

        [Fact]
        public void UnknownFunction_PrintsHelpAndExits2()
        {
            var (code, output) = Main("start");

            Assert.Equal(2, code);
            Assert.Contains("Unknown function", output);
        }

        [Fact]
        public void LicenseReportDirectoryMissing_Exits7()
        {
            var (code, _) = Main("run", "a.pro", "-r", Path.Combine(_temp, "missing", "report.txt"));

            Assert.Equal(7, code);
        }

        [Fact]
        public void SydaRioMissing_Exits4()
        {
            var (code, _) = Finish(Start("run", Write("a.pro", "Step"), "-x", Path.Combine(_temp, "SydaRio.exe")));

            Assert.Equal(4, code);
        }

        [Fact]
        public void ConfigurationMissing_Exits3()
        {
            var (code, _) = Finish(Start("run", Path.Combine(_temp, "missing.pro"), "-x", SydaRio));

            Assert.Equal(3, code);
        }

        [Fact]
        public void Run_PrintsTheLogAndExits0()
        {
            var log = Path.Combine(_temp, "run.log");

            var (code, output) = Finish(Start("run", Write("a.pro", "Upload"), "-x", SydaRio, "-l", log));

            Assert.Equal(0, code);
            Assert.Contains("Step 1/1: Upload", output);
            Assert.Contains("Configuration 'a.pro' completed (1 steps).", output);
            Assert.Contains("Step 1/1: Upload", File.ReadAllText(log));
        }

        [Fact]
        public void RunWithErrors_Exits20()
        {
            var (code, _) = Finish(Start("run", Write("empty.pro", ""), "-x", SydaRio));

            Assert.Equal(20, code);
        }

        [Fact]
        public void Cancel_StopsTheRunningInstance()
        {
            var run = Start("run", Write("long.pro", string.Join("\n", Enumerable.Repeat("Step", 30))), "-x", SydaRio);
            Assert.StartsWith("Running configuration", run.StandardOutput.ReadLine());

            var (cancelCode, cancelOutput) = Finish(Start("cancel"));
            var (runCode, runOutput) = Finish(run);

            Assert.Equal(0, cancelCode);
            Assert.Contains("cancelled and closed", cancelOutput);
            Assert.Equal(1, runCode);
            Assert.Contains("Configuration 'long.pro' cancelled after", runOutput);
        }

        [Fact]
        public void CancelWithNothingRunning_Exits6()
        {
            var (code, _) = Finish(Start("cancel"));

            Assert.Equal(6, code);
        }

        private string Write(string name, string text)
        {
            var path = Path.Combine(_temp, name);
            File.WriteAllText(path, text);
            return path;
        }

        private static (int Code, string Output) Main(params string[] args)
        {
            var output = new StringWriter();
            var console = Console.Out;
            Console.SetOut(output);
            try
            {
                var main = typeof(Program).GetMethod("Main", BindingFlags.NonPublic | BindingFlags.Static);
                return ((int)main.Invoke(null, new object[] { args }), output.ToString());
            }
            finally
            {
                Console.SetOut(console);
            }
        }

        private Process Start(params string[] args)
        {
            return Process.Start(new ProcessStartInfo(Cli, string.Join(" ", args.Select(a => "\"" + a + "\"")))
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                WorkingDirectory = _temp,
            });
        }

        /// <summary>
        /// Reads the output to its end, which comes when the program and the SydaRio it started
        /// (which shares the output) have exited.
        /// </summary>
        private static (int Code, string Output) Finish(Process process)
        {
            var output = process.StandardOutput.ReadToEnd();
            process.WaitForExit();
            return (process.ExitCode, output);
        }
    }
}
