// Stand-in for the SydaRio program (SydaRio.exe), which can't be had here. It takes the command line
// the remoting client starts it with, /remoteid={id} /run "<configuration>" [/extralog="<log>"]
// (other switches are ignored), publishes its instance over IPC at
// ipc://SydaRio.Remoting.{id}/RemotingInstance, lists the id under
// HKCU\Software\OBLERIO Software\SydaRio\Remoting while it runs, and runs the configuration in the
// plainest way: each non-empty line of the file is one step of one second, logged as it is done.
// A file without steps ends in State.Error. Cancel stops the run; Close ends the program, which
// otherwise ends a minute after the run has finished.
using System;
using System.Runtime.Remoting;
using System.Runtime.Remoting.Channels;
using System.Runtime.Remoting.Channels.Ipc;
using System.Threading;
using Microsoft.Win32;

namespace SydaRio
{
    internal static class Program
    {
        private const string RemotingKey = @"Software\OBLERIO Software\SydaRio\Remoting";

        private static int Main(string[] args)
        {
            string remoteId = null;
            string configuration = null;
            string extraLog = null;
            for (var i = 0; i < args.Length; i++)
            {
                if (args[i].StartsWith("/remoteid=", StringComparison.OrdinalIgnoreCase))
                    remoteId = args[i].Substring("/remoteid=".Length);
                else if (args[i].StartsWith("/extralog=", StringComparison.OrdinalIgnoreCase))
                    extraLog = args[i].Substring("/extralog=".Length).Trim('"');
                else if (string.Equals(args[i], "/run", StringComparison.OrdinalIgnoreCase) && i + 1 < args.Length)
                    configuration = args[++i];
            }
            if (remoteId == null || configuration == null)
            {
                Console.Error.WriteLine("Usage: SydaRio /remoteid={id} /run \"<configuration>\" [/extralog=\"<log>\"]");
                return 1;
            }

            var portName = "SydaRio.Remoting." + remoteId;
            var instance = new SydaRioInstance(extraLog);
            var channel = new IpcServerChannel(portName, portName);
            ChannelServices.RegisterChannel(channel, false);
            RemotingServices.Marshal(instance, "RemotingInstance");
            using (var key = Registry.CurrentUser.CreateSubKey(RemotingKey))
            {
                key.SetValue(remoteId, string.Format("ipc://{0}/RemotingInstance", portName));
                key.Flush();
            }
            try
            {
                instance.Run(configuration);
                instance.WaitForClose(TimeSpan.FromMinutes(1));
            }
            finally
            {
                using (var key = Registry.CurrentUser.CreateSubKey(RemotingKey))
                {
                    key.DeleteValue(remoteId, false);
                    key.Flush();
                }
            }
            // Lets the answer to Close and the last polls of the final state reach the client.
            Thread.Sleep(500);
            ChannelServices.UnregisterChannel(channel);
            return 0;
        }
    }
}
