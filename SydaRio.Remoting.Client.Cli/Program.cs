/*
 * Entry point of a command-line tool that parses its arguments into a function choice plus
 * options, builds the matching function object and returns that function's error value as the
 * process exit code. Main first hooks assembly resolution so that interface assemblies can be
 * served from embedded resources. Execute then parses the arguments with a parser whose elements
 * are built by the Main, Run and Cancel helper methods, which also store each element in a
 * property as they go. Parse or selection errors print help and return 2. The enums at the end
 * define exit codes, interop error codes, instance states and a packed version struct.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Threading;

namespace SydaRio.Remoting.Client.Cli
{
	internal class Program
	{
		/// <summary>
		/// Text for each exit code, used both in the error message and in the exit-code list of the
		/// help output; any code missing here falls back to its enum name in GetExitCodeText.
		/// </summary>
		private static readonly Dictionary<FunctionError, string> ExitCodeTexts = new Dictionary<FunctionError, string>
		{
			{ FunctionError.NoError, "Operation completed successfully." },
			{ FunctionError.GeneralError, "An error occurred. No additional error information available." },
			{ FunctionError.CommandLineError, "An invalid command-line has been specified." },
			{ FunctionError.FileNotFound, "The specified configuration file has not been found." },
			{ FunctionError.InstanceNotFound, "A SydaRio instance could not be found." },
			{ FunctionError.CouldNotStartInstance, "SydaRio instance could not be started, or could not be connected to." },
			{ FunctionError.SydaRioNotFound, "No suitable SydaRio executable has been found." },
			{ FunctionError.LicenseUsageReportDirectoryInvalid, "The specified directory or filename for license usage reports could not be found." },
			{ FunctionError.ExecutionFinishedWithErrors, "SydaRio was executed successfully, but there were errors in the process." },
		};

		private OptionParser _options;

		private static int Main(string[] args)
		{
			// Registered before Program is created, so later requests for the interface assemblies
			// can be resolved from embedded resources.
			AppDomain.CurrentDomain.AssemblyResolve += CurrentDomainOnAssemblyResolve;
			var p = new Program();
			return p.Execute(args);
		}

		private static Assembly CurrentDomainOnAssemblyResolve(object sender, ResolveEventArgs args)
		{
			var name = new AssemblyName(args.Name).Name;
			if (name.StartsWith("SydaRio.Remoting.Interface"))
			{
				// The resource name is the project namespace, the simple assembly name and ".dll",
				// so a request whose simple name is X looks up
				// "SydaRio.Remoting.Client.Cli.X.dll".
				var stream = Assembly.GetExecutingAssembly().GetManifestResourceStream($"SydaRio.Remoting.Client.Cli.{name}.dll");
				// Reads the whole resource into memory and loads the assembly from the raw bytes.
				return Assembly.Load(new BinaryReader(stream).ReadBytes((int)stream.Length));
			}
		    // Null tells the runtime this handler could not resolve the request, so every other
		    // assembly is left to normal loading.
		    return null;
		}

		private int Execute(string[] args)
		{
			// Sets both the formatting and the UI culture to invariant, so output does not depend
			// on the machine's locale.
			Thread.CurrentThread.CurrentCulture = Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.InvariantCulture;
			_options = CreateOptionParser();
			try
			{
				// Parse fills the elements created in CreateOptionParser, so properties such as
				// FunctionArgument hold parsed values only after this call.
				_options.Parse(args);
			}
			catch (Exception e)
			{
				Console.WriteLine("Invalid arguments: {0}", e.Message);
				PrintHelp();
				// Same value as FunctionError.CommandLineError.
				return 2;
			}
			FunctionImpl f;
			switch (FunctionArgument.Function)
			{
				case Function.Run:
					// The run function receives the option objects themselves, which carry the
					// values parsed above.
					f = new RunFunction
					{
						ConfigurationFileArgument = ConfigurationFileArgument,
						ExecutableFileOption = ExecutableFileOption,
						LogFileOption = LogFileOption,
						LicenseUsageReportOption = LicenseUsageReportOption,
						NoWaitOption = NoWaitOption,
						VisibleOption = VisibleOption,
						NoLogOption = NoLogOption,
					};
					break;

				case Function.Cancel:
					f = new CancelFunction();
					break;
				// Function.None, or any other value, leaves f null, which is reported below.
				default:
					f = null;
					break;
			}

			if (f == null)
			{
				Console.WriteLine("Unknown function or function not recognized.");
				PrintHelp();
				return 2;
			}

			FunctionError error;
			try
			{
				error = f.Execute();
			}
			catch (FunctionException e)
			{
				// Only FunctionException is caught here; any other exception propagates out of
				// Main.
				Console.WriteLine(e.Message);
				error = e.Error;
			}
			if (error != FunctionError.NoError)
				Console.WriteLine("Function {0} finished with an error: {1}", FunctionArgument.Function, GetExitCodeText(error));
			if (error == FunctionError.CommandLineError)
				PrintHelp();
			// The exit code is the enum's numeric value, e.g. ExecutionFinishedWithErrors gives
			// 20.
			return (int)error;
		}

		private void PrintHelp()
		{
			Console.WriteLine("SydaRio Command Line Interface Tool");
			Console.WriteLine("Copyright 2021 OBLERIO GmbH & Co. KG");
			Console.WriteLine();
			_options.PrintHelp();
			Console.WriteLine("Exit codes:");
			foreach (FunctionError code in Enum.GetValues(typeof(FunctionError)))
			{
				// Codes are listed in enum value order and right-aligned to width 2, e.g. "   2:
				// ..." and "  20: ...".
				Console.WriteLine($"  {(int)code,2}: {GetExitCodeText(code)}");
			}
		}

		private string GetExitCodeText(FunctionError error)
		{
			string s;
			if (!ExitCodeTexts.TryGetValue(error, out s))
				return error.ToString();
			return s;
		}

		private FunctionArgument FunctionArgument { get; set; }
		private Argument ConfigurationFileArgument { get; set; }
		private Option ExecutableFileOption { get; set; }
		private Option LogFileOption { get; set; }
		private Option NoWaitOption { get; set; }
		private Option InstanceOption { get; set; }
		private Option VisibleOption { get; set; }
		private Option NoLogOption { get; set; }
		private Option LicenseUsageReportOption { get; set; }

		private OptionParser CreateOptionParser()
		{
			var programName = Path.GetFileNameWithoutExtension(Assembly.GetExecutingAssembly().Location);
			// The program name comes from the executable's file name without its extension.
			return OptionParser.Create(programName, Main());
		}

		/// <summary>
		/// An instance overload, not the entry point; it builds the top-level element list, and the
		/// assignment inside it stores the function argument in its property as a side effect.
		/// </summary>
		private Element[] Main() => new Element[]
		{
			FunctionArgument = new FunctionArgument("function", "Specifies the primary function to execute.", Run(), Cancel()),
		};

		private Value Cancel() => new Value("cancel", "Cancels execution of all running SydaRio instances and closes them. This can be used to cleanup lost instances. Note that it will also close visible instances.");

		/// <summary>
		/// The argument and options nested under the "run" value belong only to that function;
		/// options given a null value name take no value.
		/// </summary>
		private Value Run() => new Value("run", "Runs a SydaRio configuration file.",
			ConfigurationFileArgument = new Argument("configuration-file", "The SydaRio configuration to execute"),
			ExecutableFileOption = new Option("-x", "--executable", "SydaRio", "The path to the SydaRio executable. If not passed, SydaRio is being searched from the installation location and in the directory where the command-line tool resides in."),
			LogFileOption = new Option("-l", "--log-file", "LOGFILE", "The path to which the log file will be written."),
			LicenseUsageReportOption = new Option("-r", "--license-report", "PATH", "When set and applicable, the license usage report will be written to PATH, which can be a file name or a directory (end with backslash)."),
			NoWaitOption = new Option("-w", "--no-wait", null, "When set, does not wait for the execution of the configuration file. It is strongly recommended to run with --visible."),
			VisibleOption = new Option("-v", "--visible", null, "If set, the SydaRio window is shown. By default, it is hidden."),
			NoLogOption = new Option("-n", "--no-log", null, "If set, SydaRio log lines are not printed."));
	}

	/// <summary>
	/// None is the default value, 0.
	/// </summary>
	internal enum Function
	{
		None,
		Run,
		Cancel,
}

	/// <summary>
	/// These values are used directly as process exit codes.
	/// </summary>
	public enum FunctionError
	{
		NoError = 0,
		GeneralError = 1,
		CommandLineError = 2,
		FileNotFound = 3,
		SydaRioNotFound = 4,
		CouldNotStartInstance = 5,
		InstanceNotFound = 6,
		LicenseUsageReportDirectoryInvalid = 7,
		ExecutionFinishedWithErrors = 20,
	}

	/// <summary>
	/// Zero means no error; all other values are negative.
	/// </summary>
	internal enum WurcError : int
	{
		NoError = 0,
		Unknown = -1,
		CouldNotFindSydaRio = -2,
		InvalidConfigurationFile = -3,
		CouldNotStartInstance = -4,
		InvalidLogFilePath = -5,
		InvalidArgument = -101,
		InstanceNotFound = -102
	}

	/// <summary>
	/// Members take the implicit values 0 through 7, in the order listed.
	/// </summary>
	internal enum WurcInstanceState : int
	{
		NotFound, Inactive, Preparing, Active, Cancelling, Cancelled, Error, Success
	}

	/// <summary>
	/// Sequential layout with 1-byte packing: four consecutive 32-bit integers, 16 bytes in all.
	/// </summary>
	[StructLayout(LayoutKind.Sequential, Pack = 1)]
	internal struct WurcVersion
	{
		public int Major;
		public int Minor;
		public int Build;
		public int Revision;
	}
}
