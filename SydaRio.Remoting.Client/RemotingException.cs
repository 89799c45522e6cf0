using System;
using SydaRio.Remoting.Client.Cli;

namespace SydaRio.Remoting.Client
{
  /// <summary>
  /// Error of the remoting client, with the code that tells what went wrong.
  /// Declared here so that it is found before <see cref="System.Runtime.Remoting.RemotingException"/>.
  /// </summary>
  internal class RemotingException : Exception
  {
    public RemotingException(WurcError errorCode, string message)
      : this(errorCode, message, null)
    {
    }

    public RemotingException(WurcError errorCode, string message, Exception innerException)
      : base(message, innerException)
    {
      ErrorCode = errorCode;
    }

    public WurcError ErrorCode { get; }
  }
}
