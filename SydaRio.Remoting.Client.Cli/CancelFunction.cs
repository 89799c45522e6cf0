using System;

namespace SydaRio.Remoting.Client.Cli
{
	/// <summary>
	/// Cancels and closes every SydaRio instance listed in the registry.
	/// </summary>
	internal class CancelFunction : FunctionImpl
	{
		public override FunctionError Execute()
		{
			var found = 0;
			using (var manager = new RemotingManager())
			{
				foreach (var identifier in manager.EnumerateInstances())
				{
					using (var instance = new RemotingInstance(identifier, manager))
					{
						bool cancelled;
						try
						{
							cancelled = instance.Cancel();
						}
						catch (Exception)
						{
							// A key left behind by an instance that is gone.
							continue;
						}
						instance.Close();
						Console.WriteLine("SydaRio instance {0} {1}and closed.", identifier, cancelled ? "cancelled " : "");
						found++;
					}
				}
			}
			if (found == 0)
				throw new FunctionException(FunctionError.InstanceNotFound, "No running SydaRio instance was found.");
			return FunctionError.NoError;
		}
	}
}
