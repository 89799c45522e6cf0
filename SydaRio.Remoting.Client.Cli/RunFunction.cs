using System;
using System.IO;
using System.Reflection;
using System.Threading;
using SydaRio.Remoting.Interface;

namespace SydaRio.Remoting.Client.Cli
{
	/// <summary>
	/// Starts SydaRio on a configuration file and, unless told not to wait, prints its log until it
	/// has finished.
	/// </summary>
	internal class RunFunction : FunctionImpl
	{
		public Argument ConfigurationFileArgument { get; set; }
		public Option ExecutableFileOption { get; set; }
		public Option LogFileOption { get; set; }
		public Option LicenseUsageReportOption { get; set; }
		public Option NoWaitOption { get; set; }
		public Option VisibleOption { get; set; }
		public Option NoLogOption { get; set; }

		public override FunctionError Execute()
		{
			string additionalParameters = null;
			if (LicenseUsageReportOption.IsSet)
			{
				// A path ending in a separator names the directory itself.
				var reportPath = Path.GetFullPath(LicenseUsageReportOption.Value);
				if (!Directory.Exists(Path.GetDirectoryName(reportPath)))
					throw new FunctionException(FunctionError.LicenseUsageReportDirectoryInvalid,
						$"The directory of the license usage report '{LicenseUsageReportOption.Value}' does not exist.");
				additionalParameters = $"/licensereport=\"{reportPath}\"";
			}

			using (var manager = new RemotingManager())
			{
				RemotingInstance instance;
				try
				{
					instance = Start(manager, additionalParameters);
				}
				catch (RemotingException e)
				{
					throw new FunctionException(GetFunctionError(e.ErrorCode), e.Message);
				}
				if (instance == null)
					throw new FunctionException(FunctionError.CouldNotStartInstance, "SydaRio was started, but could not be connected to.");

				using (instance)
				{
					if (VisibleOption.IsSet)
						instance.Show();
					if (NoWaitOption.IsSet)
						return FunctionError.NoError;

					var printed = 0;
					while (true)
					{
						if (!instance.Update())
							throw new FunctionException(FunctionError.InstanceNotFound, "The connection to the SydaRio instance was lost.");
						for (; !NoLogOption.IsSet && printed < instance.LogEntryCount; printed++)
							Console.WriteLine(instance.GetLogEntry(printed));
						if (instance.State == State.Success || instance.State == State.Error || instance.State == State.Cancelled)
							break;
						Thread.Sleep(100);
					}
					instance.Close();
					Console.WriteLine(instance.ResultText);
					switch (instance.State)
					{
						case State.Success:
							return FunctionError.NoError;
						case State.Error:
							return FunctionError.ExecutionFinishedWithErrors;
						default:
							return FunctionError.GeneralError;
					}
				}
			}
		}

		/// <summary>
		/// Runs the executable given by option, else the installed one, else the one beside this
		/// program.
		/// </summary>
		private RemotingInstance Start(RemotingManager manager, string additionalParameters)
		{
			var executable = ExecutableFileOption.IsSet ? Path.GetFullPath(ExecutableFileOption.Value) : null;
			var configurationFile = Path.GetFullPath(ConfigurationFileArgument.Value);
			var logFile = LogFileOption.IsSet ? Path.GetFullPath(LogFileOption.Value) : null;
			var besideProgram = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "SydaRio.exe");
			try
			{
				return manager.RunConfiguration(executable, configurationFile, additionalParameters, logFile);
			}
			catch (RemotingException e) when (executable == null && e.ErrorCode == WurcError.CouldNotFindSydaRio && File.Exists(besideProgram))
			{
				return manager.RunConfiguration(besideProgram, configurationFile, additionalParameters, logFile);
			}
		}

		private static FunctionError GetFunctionError(WurcError error)
		{
			switch (error)
			{
				case WurcError.CouldNotFindSydaRio:
					return FunctionError.SydaRioNotFound;
				case WurcError.InvalidConfigurationFile:
					return FunctionError.FileNotFound;
				case WurcError.CouldNotStartInstance:
					return FunctionError.CouldNotStartInstance;
				case WurcError.InvalidLogFilePath:
					return FunctionError.CommandLineError;
				default:
					return FunctionError.GeneralError;
			}
		}
	}
}
