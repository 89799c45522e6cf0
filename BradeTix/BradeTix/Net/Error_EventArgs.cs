using System.Net.Sockets;
using AssemblyLoading;

namespace BradeTix.Net
{
	/// <summary>
	/// Signature for handlers that receive an error along with its sender.
	/// </summary>
	public delegate void ErrorEventHandler(object sender, Error_EventArgs e);

	/// <summary>
	/// Carries an error to ErrorEventHandler subscribers.
	/// </summary>
	public class Error_EventArgs : System.EventArgs
	{
	}
}
