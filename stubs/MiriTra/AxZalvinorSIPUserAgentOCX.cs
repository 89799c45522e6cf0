// Stands for the MiriTra SIP user-agent ActiveX (AxMiriTra.AxZalvinorSIPUserAgentOCX, the softphone
// control AltaNo calls "VAXSIP"), which can't be had here: no COM control can be hosted under Mono.
// It is a plain, invisible control with the members AltaNo (230) and VoipManager (233) call. Calls
// go over TCP on 127.0.0.1 only, one line per message:
//   caller -> callee: "INVITE <to-URI>" (followed by " <from-URI>" when Initialize was given one)
//   callee -> caller: "180 Ringing", "200 OK" when the call is accepted, "486 Busy Here"
//   either side:      "BYE" to hang up
// It listens on the port given to Initialize, or on the setting MiriTra_ListenPort, and dials the
// port a URI names, else the setting MiriTra_PeerPort, else 5060; it never dials the host a URI or a
// proxy names. Settings are appSettings keys, else environment variables of the same name. There is
// no audio and no registrar (RegisterToProxy answers False), and no licence: SetLicenceKey answers
// False with error 30 (licence error), and after a refused key Initialize fails with that error, so
// the phone does not start. Without a key (VoipManager sets none) Initialize works.
// Events are raised on the thread that created the control (the UI thread).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Configuration;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Windows.Forms;

namespace AxMiriTra
{
    public class AxZalvinorSIPUserAgentOCX : Control, ISupportInitialize
    {
        /// <summary>
        /// The control's error codes the callers log (see VoipManager's LogStatusCode).
        /// </summary>
        private const int CommandError = 10;
        private const int PortBindingError = 13;
        private const int RemoteNotReachable = 25;
        private const int LicenceError = 30;

        private readonly object sync = new object();
        private SynchronizationContext uiContext;
        private TcpListener listener;
        private string fromUri = "";
        private int totalLines;
        private int lastError;
        private bool licenceRefused;
        private readonly HashSet<int> openLines = new HashSet<int>();
        private readonly Dictionary<int, Call> calls = new Dictionary<int, Call>();
        private readonly Dictionary<string, Call> ringing = new Dictionary<string, Call>();

        /// <summary>
        /// One call: its connection and, for an incoming one, its call id.
        /// </summary>
        private sealed class Call
        {
            public TcpClient Client;
            public StreamWriter Writer;
            public string CallId;
            public int LineNo = -1;
        }

        public AxZalvinorSIPUserAgentOCX()
        {
            uiContext = SynchronizationContext.Current;
        }

        public event _DZalvinorSIPUserAgentOCXEvents_OnConnectingEventHandler OnConnecting;
        public event _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEventHandler OnDisconnectCall;
        public event _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEventHandler OnFailToConnect;
        public event _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEventHandler OnSuccessToConnect;
        public event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEventHandler OnIncomingCall;
        public event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEventHandler OnIncomingCallRingingStart;
        public event _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEventHandler OnIncomingCallRingingStop;
        public event _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEventHandler OnProvisionalResponse;
        public event _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEventHandler OnRedirectionResponse;
        public event _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEventHandler OnRequestFailureResponse;
        public event _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEventHandler OnServerFailureResponse;

        /// <summary>
        /// The ActiveX control's saved state from the designer; accepted (also when null) and not used.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public AxHost.State OcxState { get; set; }

        void ISupportInitialize.BeginInit()
        {
        }

        void ISupportInitialize.EndInit()
        {
        }

        /// <summary>
        /// There is no licence to be had: the key is refused.
        /// </summary>
        public virtual bool SetLicenceKey(string LicenceKey)
        {
            licenceRefused = true;
            lastError = LicenceError;
            return false;
        }

        public virtual int GetZalvinorObjectError()
        {
            return lastError;
        }

        public virtual string GetMyIP()
        {
            return IPAddress.Loopback.ToString();
        }

        /// <summary>
        /// Starts listening for calls on 127.0.0.1 (never on ListenIP). The proxy, login and sound
        /// arguments are kept by nobody: there is no registrar and no audio. After SetLicenceKey has
        /// refused a key it fails with the licence error.
        /// </summary>
        public virtual bool Initialize(bool BindToListenIP, string ListenIP, int ListenPort, string FromURI, string SIPOutBoundProxy, string SIPProxy, string LoginId, string LoginPwd, bool UseSoundDevice, int TotalLine)
        {
            if (licenceRefused)
            {
                lastError = LicenceError;
                return false;
            }
            if (SynchronizationContext.Current != null)
            {
                uiContext = SynchronizationContext.Current;
            }
            lock (sync)
            {
                if (listener != null)
                {
                    lastError = CommandError;
                    return false;
                }
                fromUri = FromURI ?? "";
                totalLines = TotalLine;
                var port = Setting("MiriTra_ListenPort", ListenPort);
                try
                {
                    listener = new TcpListener(IPAddress.Loopback, port);
                    listener.Start();
                }
                catch (SocketException)
                {
                    listener = null;
                    lastError = PortBindingError;
                    return false;
                }
                var thread = new Thread(AcceptLoop) { IsBackground = true, Name = "MiriTra stand-in listener" };
                thread.Start(listener);
                return true;
            }
        }

        public virtual void UnInitialize()
        {
            lock (sync)
            {
                if (listener != null)
                {
                    listener.Stop();
                    listener = null;
                }
                foreach (var call in new List<Call>(calls.Values))
                {
                    Hangup(call);
                }
                foreach (var call in new List<Call>(ringing.Values))
                {
                    Hangup(call);
                }
                calls.Clear();
                ringing.Clear();
                openLines.Clear();
            }
        }

        public virtual bool OpenLine(int LineNo, bool BindToRTPRxIP, string RTPRxIP, int RTPRxPort)
        {
            lock (sync)
            {
                if (listener == null || LineNo < 0 || LineNo >= totalLines || !openLines.Add(LineNo))
                {
                    lastError = CommandError;
                    return false;
                }
                return true;
            }
        }

        public virtual bool CloseLine(int LineNo)
        {
            lock (sync)
            {
                Call call;
                if (calls.TryGetValue(LineNo, out call))
                {
                    calls.Remove(LineNo);
                    Hangup(call);
                }
                if (!openLines.Remove(LineNo))
                {
                    lastError = CommandError;
                    return false;
                }
                return true;
            }
        }

        /// <summary>
        /// No registrar is contacted; calls go straight to the loopback peer.
        /// </summary>
        public virtual bool RegisterToProxy(int Expire)
        {
            lastError = RemoteNotReachable;
            return false;
        }

        /// <summary>
        /// Dials 127.0.0.1 at the port ToURI names (else MiriTra_PeerPort, else 5060) and sends the
        /// INVITE; OnConnecting follows, then the callee's answers as events.
        /// </summary>
        public virtual bool Connect(int LineNo, string ToURI, int InputDeviceId, int OutputDeviceId)
        {
            Call call;
            lock (sync)
            {
                if (!openLines.Contains(LineNo) || calls.ContainsKey(LineNo))
                {
                    lastError = CommandError;
                    return false;
                }
                call = new Call { LineNo = LineNo };
                calls[LineNo] = call;
            }
            var port = PortOf(ToURI);
            var thread = new Thread(() => Dial(call, ToURI, port)) { IsBackground = true, Name = "MiriTra stand-in call" };
            thread.Start();
            return true;
        }

        /// <summary>
        /// Answers the ringing call CallId on LineNo.
        /// </summary>
        public virtual bool AcceptCall(int LineNo, string CallId, int InputDeviceId, int OutputDeviceId)
        {
            Call call;
            lock (sync)
            {
                if (!openLines.Contains(LineNo) || calls.ContainsKey(LineNo) || CallId == null || !ringing.TryGetValue(CallId, out call))
                {
                    lastError = CommandError;
                    return false;
                }
                ringing.Remove(CallId);
                call.LineNo = LineNo;
                calls[LineNo] = call;
                if (!Send(call, "200 OK"))
                {
                    calls.Remove(LineNo);
                    lastError = RemoteNotReachable;
                    return false;
                }
            }
            Raise(() => OnIncomingCallRingingStop?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent(CallId)));
            Raise(() => OnSuccessToConnect?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent(LineNo, IPAddress.Loopback.ToString(), 0)));
            return true;
        }

        /// <summary>
        /// Hangs up the call on LineNo (the peer gets BYE).
        /// </summary>
        public virtual bool Disconnect(int LineNo)
        {
            lock (sync)
            {
                Call call;
                if (!calls.TryGetValue(LineNo, out call))
                {
                    lastError = CommandError;
                    return false;
                }
                calls.Remove(LineNo);
                Hangup(call);
                return true;
            }
        }

        // Audio settings: there is no sound device; the calls are taken and answer success.

        public virtual bool EnableKeepAlive(int Seconds)
        {
            return true;
        }

        public virtual bool SetDTMFVolume(int Volume)
        {
            return true;
        }

        public virtual bool MuteSpk(bool Mute)
        {
            return true;
        }

        public virtual bool MuteMic(bool Mute)
        {
            return true;
        }

        public virtual bool EnableEchoNoiseCancellation()
        {
            return true;
        }

        public virtual bool DisableEchoNoiseCancellation()
        {
            return true;
        }

        public virtual bool EnableAGC(int Level)
        {
            return true;
        }

        public virtual bool DisableAGC()
        {
            return true;
        }

        public virtual bool EnableMicBoost()
        {
            return true;
        }

        public virtual bool SetMicVolume(int Volume)
        {
            return true;
        }

        public virtual bool SetSpkVolume(int Volume)
        {
            return true;
        }

        /// <summary>
        /// No sound: the level is always 0.
        /// </summary>
        public virtual int GetSpkSoundLevel()
        {
            return 0;
        }

        /// <summary>
        /// Opens a wave file to be played into the call: answers whether the file is there.
        /// </summary>
        public virtual bool PlayWaveOpen(int LineNo, string FileName)
        {
            if (!File.Exists(FileName))
            {
                lastError = CommandError;
                return false;
            }
            return true;
        }

        public virtual bool PlayWaveStart(int LineNo, bool Listen)
        {
            return true;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                UnInitialize();
            }
            base.Dispose(disposing);
        }

        private void Dial(Call call, string toUri, int port)
        {
            Raise(() => OnConnecting?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnConnectingEvent(call.LineNo)));
            StreamReader reader;
            try
            {
                var client = new TcpClient();
                client.Connect(IPAddress.Loopback, port);
                reader = Open(call, client);
                Send(call, "INVITE " + toUri + (fromUri.Length > 0 ? " " + fromUri : ""));
            }
            catch (Exception ex) when (ex is SocketException || ex is IOException)
            {
                EndCall(call);
                lastError = RemoteNotReachable;
                Raise(() => OnFailToConnect?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent(call.LineNo)));
                return;
            }
            lock (sync)
            {
                Call current;
                if (!calls.TryGetValue(call.LineNo, out current) || current != call)
                {
                    // Disconnect came while dialling.
                    Hangup(call);
                    return;
                }
            }
            var connected = false;
            string line;
            while ((line = ReadLine(reader)) != null && line != "BYE")
            {
                int code;
                var space = line.IndexOf(' ');
                var phrase = space < 0 ? "" : line.Substring(space + 1);
                if (!int.TryParse(space < 0 ? line : line.Substring(0, space), out code))
                {
                    continue;
                }
                if (code < 200)
                {
                    Raise(() => OnProvisionalResponse?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEvent(call.LineNo, code, phrase)));
                }
                else if (code < 300)
                {
                    connected = true;
                    Raise(() => OnSuccessToConnect?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent(call.LineNo, IPAddress.Loopback.ToString(), port)));
                }
                else
                {
                    if (code < 400)
                    {
                        Raise(() => OnRedirectionResponse?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEvent(call.LineNo, code, phrase, "")));
                    }
                    else if (code < 500)
                    {
                        Raise(() => OnRequestFailureResponse?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEvent(call.LineNo, code, phrase)));
                    }
                    else
                    {
                        Raise(() => OnServerFailureResponse?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnServerFailureResponseEvent(call.LineNo, code, phrase)));
                    }
                    EndCall(call);
                    return;
                }
            }
            // The peer hung up (BYE or closed connection); a local Disconnect has already removed
            // the call and raises nothing.
            if (EndCall(call))
            {
                if (connected)
                {
                    Raise(() => OnDisconnectCall?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent(call.LineNo)));
                }
                else
                {
                    Raise(() => OnFailToConnect?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent(call.LineNo)));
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
                var thread = new Thread(() => Answer(client)) { IsBackground = true, Name = "MiriTra stand-in incoming call" };
                thread.Start();
            }
        }

        private void Answer(TcpClient client)
        {
            var call = new Call { CallId = Guid.NewGuid().ToString("N") + "@127.0.0.1" };
            StreamReader reader;
            string invite;
            try
            {
                reader = Open(call, client);
                invite = ReadLine(reader);
            }
            catch (IOException)
            {
                client.Close();
                return;
            }
            if (invite == null || !invite.StartsWith("INVITE ", StringComparison.Ordinal))
            {
                client.Close();
                return;
            }
            var parts = invite.Substring(7).Trim().Split(new[] { ' ' }, 2);
            var toUri = parts[0];
            var from = parts.Length > 1 ? parts[1].Trim() : "sip:" + client.Client.RemoteEndPoint.ToString();
            var user = Regex.Match(from, "^(?:sips?:)?([^@;:]*)").Groups[1].Value;
            lock (sync)
            {
                if (openLines.Count == 0 || calls.Count >= openLines.Count)
                {
                    Send(call, "486 Busy Here");
                    client.Close();
                    return;
                }
                ringing[call.CallId] = call;
                Send(call, "180 Ringing");
            }
            Raise(() => OnIncomingCall?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEvent(call.CallId, user, user, from, toUri)));
            Raise(() => OnIncomingCallRingingStart?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEvent(call.CallId)));
            string line;
            while ((line = ReadLine(reader)) != null && line != "BYE")
            {
            }
            bool wasRinging;
            lock (sync)
            {
                wasRinging = ringing.Remove(call.CallId);
            }
            if (wasRinging)
            {
                call.Client.Close();
                Raise(() => OnIncomingCallRingingStop?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent(call.CallId)));
            }
            else if (EndCall(call))
            {
                Raise(() => OnDisconnectCall?.Invoke(this, new _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent(call.LineNo)));
            }
        }

        private static StreamReader Open(Call call, TcpClient client)
        {
            call.Client = client;
            var stream = client.GetStream();
            call.Writer = new StreamWriter(stream, new UTF8Encoding(false)) { AutoFlush = true, NewLine = "\r\n" };
            return new StreamReader(stream, Encoding.UTF8);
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

        private static bool Send(Call call, string line)
        {
            try
            {
                call.Writer.WriteLine(line);
                return true;
            }
            catch (Exception ex) when (ex is IOException || ex is ObjectDisposedException)
            {
                return false;
            }
        }

        private static void Hangup(Call call)
        {
            if (call.Client != null)
            {
                Send(call, "BYE");
                call.Client.Close();
            }
        }

        /// <summary>
        /// Removes the call from its line and closes it; false when a local Disconnect got there first.
        /// </summary>
        private bool EndCall(Call call)
        {
            lock (sync)
            {
                Call current;
                if (!calls.TryGetValue(call.LineNo, out current) || current != call)
                {
                    return false;
                }
                calls.Remove(call.LineNo);
            }
            if (call.Client != null)
            {
                call.Client.Close();
            }
            return true;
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

        /// <summary>
        /// The port a SIP URI names (sip:user@host:port;params), else MiriTra_PeerPort, else 5060.
        /// </summary>
        private static int PortOf(string uri)
        {
            var match = Regex.Match(uri ?? "", @"^(?:sips?:)?(?:[^@]*@)?(?:\[[^\]]*\]|[^:;>]*):(\d+)(?=[;>?]|$)");
            int port;
            if (match.Success && int.TryParse(match.Groups[1].Value, out port) && port > 0 && port < 65536)
            {
                return port;
            }
            return Setting("MiriTra_PeerPort", 5060);
        }

        private static int Setting(string key, int fallback)
        {
            var text = ConfigurationManager.AppSettings[key] ?? Environment.GetEnvironmentVariable(key);
            int value;
            return int.TryParse(text, out value) ? value : fallback;
        }
    }
}
