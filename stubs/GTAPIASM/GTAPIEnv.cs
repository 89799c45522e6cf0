// Stands for the GTAPIASM SIP toolkit's GTAPIEnv (a SIP line server whose line events a program
// receives by overriding its On_Recv* members), which can't be had here. Only the members VoipManager
// (233) uses: the overridable line events, and Start/Stop for its main window. Calls come in over
// TCP on 127.0.0.1 only, one line per message, as with the MiriTra stand-in:
//   caller -> here: "INVITE <to-URI>" (optionally followed by " <from-URI>"), later "BYE"
//   here -> caller: "180 Ringing"; "486 Busy Here" when every channel is taken;
//                   "400 Bad Request" for anything but an INVITE first
// Each call takes the lowest free channel (0 to 31) and raises On_RecvOffered, then On_RecvRinging;
// BYE or a closed connection raises On_RecvIdle. A first line that is not an INVITE raises
// On_RecvError with 400. There is no audio and nothing answers a call (the program calls no answer).
// The port is the setting GTAPIASM_ListenPort (appSettings key, else environment variable), else
// 5070. Events are raised on the thread that called Start (the UI thread).
using System;
using System.Configuration;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;

namespace GTAPIASM
{
    public class GTAPIEnv
    {
        private const int Channels = 32;

        private readonly object sync = new object();
        private readonly bool[] busy = new bool[Channels];
        private SynchronizationContext uiContext;
        private TcpListener listener;

        public virtual void On_RecvError(int ch, int errCode)
        {
        }

        public virtual void On_RecvConnected(int ch)
        {
        }

        public virtual void On_RecvOffered(int ch, string sCaller, string sCallee, string sDestAddr, string sViaAddr, string sFromIP, ushort nFromPort)
        {
        }

        public virtual void On_RecvDialing(int ch, string sCaller, string sCallee)
        {
        }

        public virtual void On_RecvRinging(int ch)
        {
        }

        public virtual void On_RecvIdle(int ch)
        {
        }

        public virtual void On_RecvHolding(int ch, int hold_on)
        {
        }

        public virtual void On_RecvTransfering(int ch, string sAddr, string sReplaceCallID, string sReplaceFromTag, string sReplaceToTag)
        {
        }

        /// <summary>
        /// Listens for calls on 127.0.0.1 at the port of the setting GTAPIASM_ListenPort (else 5070).
        /// </summary>
        public void Start()
        {
            lock (sync)
            {
                uiContext = SynchronizationContext.Current;
                var text = ConfigurationManager.AppSettings["GTAPIASM_ListenPort"] ?? Environment.GetEnvironmentVariable("GTAPIASM_ListenPort");
                int port;
                listener = new TcpListener(IPAddress.Loopback, int.TryParse(text, out port) ? port : 5070);
                listener.Start();
                var thread = new Thread(AcceptLoop) { IsBackground = true, Name = "GTAPIASM stand-in listener" };
                thread.Start(listener);
            }
        }

        public void Stop()
        {
            lock (sync)
            {
                if (listener != null)
                {
                    listener.Stop();
                    listener = null;
                }
            }
        }

        private void AcceptLoop(object state)
        {
            var server = (TcpListener)state;
            while (true)
            {
                TcpClient client;
                try
                {
                    client = server.AcceptTcpClient();
                }
                catch (Exception ex) when (ex is SocketException || ex is ObjectDisposedException || ex is InvalidOperationException)
                {
                    return;
                }
                var thread = new Thread(() => Serve(client)) { IsBackground = true, Name = "GTAPIASM stand-in call" };
                thread.Start();
            }
        }

        private void Serve(TcpClient client)
        {
            using (client)
            {
                var stream = client.GetStream();
                var writer = new StreamWriter(stream, new UTF8Encoding(false)) { AutoFlush = true, NewLine = "\r\n" };
                var reader = new StreamReader(stream, Encoding.UTF8);
                var ch = -1;
                lock (sync)
                {
                    ch = Array.IndexOf(busy, false);
                    if (ch >= 0)
                    {
                        busy[ch] = true;
                    }
                }
                try
                {
                    if (ch < 0)
                    {
                        writer.WriteLine("486 Busy Here");
                        return;
                    }
                    var invite = ReadLine(reader);
                    if (invite == null || !invite.StartsWith("INVITE ", StringComparison.Ordinal))
                    {
                        writer.WriteLine("400 Bad Request");
                        Raise(() => On_RecvError(ch, 400));
                        return;
                    }
                    var parts = invite.Substring(7).Trim().Split(new[] { ' ' }, 2);
                    var remote = (IPEndPoint)client.Client.RemoteEndPoint;
                    var from = parts.Length > 1 ? parts[1].Trim() : "sip:" + remote;
                    writer.WriteLine("180 Ringing");
                    Raise(() => On_RecvOffered(ch, User(from), User(parts[0]), parts[0], from, remote.Address.ToString(), (ushort)remote.Port));
                    Raise(() => On_RecvRinging(ch));
                    string line;
                    while ((line = ReadLine(reader)) != null && line != "BYE")
                    {
                    }
                    Raise(() => On_RecvIdle(ch));
                }
                catch (IOException)
                {
                }
                finally
                {
                    if (ch >= 0)
                    {
                        lock (sync)
                        {
                            busy[ch] = false;
                        }
                    }
                }
            }
        }

        private static string User(string uri)
        {
            return Regex.Match(uri, "^(?:sips?:)?([^@;:]*)").Groups[1].Value;
        }

        private static string ReadLine(StreamReader reader)
        {
            try
            {
                var line = reader.ReadLine();
                return line == null ? null : line.Trim();
            }
            catch (Exception ex) when (ex is IOException || ex is ObjectDisposedException)
            {
                return null;
            }
        }

        private void Raise(Action raise)
        {
            var context = uiContext;
            if (context != null)
            {
                context.Post(_ => raise(), null);
            }
            else
            {
                raise();
            }
        }
    }
}
