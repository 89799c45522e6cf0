using System;

namespace SydaRio.Remoting.Client.Cli
{
	/// <summary>
	/// A function the command line runs; its result is the program's exit code.
	/// </summary>
	internal abstract class FunctionImpl
	{
		public abstract FunctionError Execute();
	}

	/// <summary>
	/// Ends a function with the given error and message.
	/// </summary>
	internal class FunctionException : Exception
	{
		public FunctionException(FunctionError error, string message)
			: base(message)
		{
			Error = error;
		}

		public FunctionError Error { get; }
	}
}
