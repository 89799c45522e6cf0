using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Threading;

[assembly: InternalsVisibleTo("BradeTix.Tests")]

namespace BradeTix
{
    /// <summary>
    /// The switch side of the BradeTix displays on the network. Displays send their messages
    /// (Switch.cs: the ID_* structures, each opened by the REQUEST header) as UDP datagrams to the
    /// controller's local endpoint; the controller turns state changes, key changes and sensor
    /// readings into events, raised on its listener thread. LED colours and audio commands go back
    /// to a display as UDP datagrams, to the endpoint it last sent from. A display that isn't there
    /// sends nothing: no event comes, and sending to it fails.
    /// </summary>
    public class Controller
    {
        public delegate void KeyStateChangedEventHandler(object sender, KeyStateChangedEventArgs e);
        public delegate void ProximityChangedEventHandler(object sender, ProximityChangedEventArgs e);
        public delegate void LightSensorChangedEventHandler(object sender, LightSensorChangedEventArgs e);
        public delegate void MotionChangedEventHandler(object sender, MotionChangedEventArgs e);
        public delegate void I2CIN2ChangedEventHandler(object sender, I2CIN2ChangedEventArgs e);
        public delegate void TemperatureChangedEventHandler(object sender, TemperatureChangedEventArgs e);
        public delegate void HumidityChangedEventHandler(object sender, HumidityChangedEventArgs e);
        public delegate void CO2ChangedEventHandler(object sender, CO2ChangedEventArgs e);

        public event KeyStateChangedEventHandler KeyPressedEvent;
        public event KeyStateChangedEventHandler KeyReleasedEvent;
        public event ProximityChangedEventHandler ProximityChangedEvent;
        public event LightSensorChangedEventHandler LightSensorChangedEvent;
        public event MotionChangedEventHandler MotionChangedEvent;
        public event I2CIN2ChangedEventHandler I2CIN2ChangedEvent;
        public event TemperatureChangedEventHandler TemperatureChangedEvent;
        public event HumidityChangedEventHandler HumidityChangedEvent;
        public event CO2ChangedEventHandler CO2ChangedEvent;

        /// <summary>
        /// The MessageID of each message. The ids are not in the tree; they number the messages in
        /// the order Switch.cs declares them (ID_STATE = 1, ID_CONTROL = 2, ...).
        /// </summary>
        internal enum MessageId : byte
        {
            State = 1,
            Led = 3,
            KeyEvent = 4,
            I2CTemperature = 9,
            I2CHumidity = 10,
            I2CCO2 = 11,
            I2CIN2 = 12,
            AudioRecord = 13,
            AudioPlayRemote = 15,
            AudioStop = 16,
        }

        /// <summary>
        /// The port the displays send to, as the ralneTo interface sets it.
        /// </summary>
        private const int Port = 34988;

        /// <summary>
        /// Audio is streamed in frames of this many bytes.
        /// </summary>
        private const int AudioFrameLength = 1024;

        /// <summary>
        /// What the controller knows of one display.
        /// </summary>
        private class Display
        {
            public IPEndPoint EndPoint;
            public ushort ActorId;
            public ID_KEYEVENT_KeyState Keys;
            public ID_STATE_StateFlags? State;
            public ID_LED_COLOR_BLINKMODE[] Leds = new ID_LED_COLOR_BLINKMODE[4];
        }

        private readonly object _lock = new object();
        private readonly Dictionary<IPAddress, Display> _displays = new Dictionary<IPAddress, Display>();
        private IPEndPoint _localEndPoint = new IPEndPoint(IPAddress.Any, Port);
        private UdpClient _client;
        private ushort _sequenceId;
        private ushort _sendCounter;

        /// <summary>
        /// Binds the local endpoint (all addresses on the controller's port until SetLocalEndpoint
        /// names one) and starts listening on a background thread. A port in use throws.
        /// </summary>
        public void StartUdpListener()
        {
            lock (_lock)
            {
                Listen();
            }
        }

        /// <summary>
        /// Sets the local endpoint that faces the displays; a listener already running is bound
        /// again to it.
        /// </summary>
        public void SetLocalEndpoint(IPEndPoint localEndPoint)
        {
            lock (_lock)
            {
                if (localEndPoint.Equals(_localEndPoint))
                    return;
                _localEndPoint = localEndPoint;
                if (_client != null)
                {
                    _client.Close();
                    _client = null;
                    Listen();
                }
            }
        }

        /// <summary>
        /// Sets the colour and blink mode of one key's LED; the display gets all four in one
        /// ID_LED message.
        /// </summary>
        public void SetLed(IPAddress ipAddress, ePositionId positionId, ID_LED_COLOR_BLINKMODE color)
        {
            ID_LED message = new ID_LED();
            lock (_lock)
            {
                Display display = GetDisplay(ipAddress);
                display.Leds[(int)positionId - 1] = color;
                message.LedColorKey1 = display.Leds[0];
                message.LedColorKey2 = display.Leds[1];
                message.LedColorKey3 = display.Leds[2];
                message.LedColorKey4 = display.Leds[3];
            }
            Send(ipAddress, MessageId.Led, message);
        }

        /// <summary>
        /// Lets the display at <paramref name="target"/> play the audio streamed from
        /// <paramref name="source"/> (IPAddress.Any: from the controller) at the volume given in
        /// percent. Each call opens a new audio sequence.
        /// </summary>
        public void PlayRemoteAudio(IPAddress target, IPAddress source, byte volume)
        {
            ID_AUDIO_PLAY_REMOTE message = new ID_AUDIO_PLAY_REMOTE();
            message.Volume = volume;
            message.BytesPerFrame = AudioFrameLength;
            message.IPAddress = BitConverter.ToUInt32(source.GetAddressBytes(), 0);
            lock (_lock)
            {
                message.SequenceId = ++_sequenceId;
            }
            Send(target, MessageId.AudioPlayRemote, message);
        }

        /// <summary>
        /// Lets the display record its microphone and stream the audio.
        /// </summary>
        public void RecordAndStreamAudio(IPAddress ipAddress)
        {
            ID_AUDIO_RECORD message = new ID_AUDIO_RECORD();
            message.BytesPerFrame = AudioFrameLength;
            lock (_lock)
            {
                message.SequenceId = ++_sequenceId;
            }
            Send(ipAddress, MessageId.AudioRecord, message);
        }

        /// <summary>
        /// Stops what the display plays or records.
        /// </summary>
        public void StopAudio(IPAddress ipAddress)
        {
            ID_AUDIO_STOP message = new ID_AUDIO_STOP();
            message.StopFlags = ID_AUDIO_STOP_StopFlags.StopNormal;
            Send(ipAddress, MessageId.AudioStop, message);
        }

        /// <summary>
        /// Streams the audio to the display in frames (XX_AUDIOSTREAM header, then the bytes) of
        /// the sequence PlayRemoteAudio opened; returns when the stream ends.
        /// </summary>
        public void SendAudioStream(IPAddress ipAddress, Stream stream)
        {
            int headerLength = Marshal.SizeOf(typeof(XX_AUDIOSTREAM));
            byte[] buffer = new byte[AudioFrameLength];
            int count;
            while ((count = stream.Read(buffer, 0, buffer.Length)) > 0)
            {
                XX_AUDIOSTREAM header = new XX_AUDIOSTREAM();
                header.TotalLength = (ushort)(headerLength + count);
                header.DataLength = (ushort)count;
                lock (_lock)
                {
                    header.SequenceId = _sequenceId;
                    header.SendCounter = ++_sendCounter;
                }
                byte[] frame = ToBytes(header, headerLength + count);
                Array.Copy(buffer, 0, frame, headerLength, count);
                SendBytes(ipAddress, frame);
            }
        }

        /// <summary>
        /// Decodes one datagram of a display, which holds one or more messages back to back, and
        /// raises their events. Messages of unknown id, and a cut-off rest, are skipped.
        /// </summary>
        internal void Decode(IPEndPoint sender, byte[] datagram)
        {
            int offset = 0;
            while (datagram.Length - offset >= Marshal.SizeOf(typeof(REQUEST)))
            {
                int length = datagram[offset];
                if (length < Marshal.SizeOf(typeof(REQUEST)) || length > datagram.Length - offset)
                    return;
                REQUEST header = FromBytes<REQUEST>(datagram, offset, length);
                lock (_lock)
                {
                    Display display = GetDisplay(sender.Address);
                    display.EndPoint = sender;
                    display.ActorId = header.ActorID;
                }
                DecodeMessage(sender.Address, (MessageId)header.MessageID, datagram, offset, length);
                offset += length;
            }
        }

        private void DecodeMessage(IPAddress ip, MessageId id, byte[] datagram, int offset, int length)
        {
            switch (id)
            {
                case MessageId.KeyEvent:
                    DecodeKeys(ip, FromBytes<ID_KEYEVENT>(datagram, offset, length).KeyState);
                    break;
                case MessageId.State:
                    DecodeState(ip, FromBytes<ID_STATE>(datagram, offset, length).StateFlags);
                    break;
                case MessageId.I2CTemperature:
                    ID_I2CTEMPERATURE temperature = FromBytes<ID_I2CTEMPERATURE>(datagram, offset, length);
                    // Tenths of a degree Celsius, signed: 0xFFEC is -2.0.
                    TemperatureChangedEvent?.Invoke(this, new TemperatureChangedEventArgs(ip, temperature.Valid, (short)temperature.Temperature / 10f));
                    break;
                case MessageId.I2CHumidity:
                    ID_I2CHUMIDITY humidity = FromBytes<ID_I2CHUMIDITY>(datagram, offset, length);
                    // Tenths of a percent of relative humidity.
                    HumidityChangedEvent?.Invoke(this, new HumidityChangedEventArgs(ip, humidity.Valid, humidity.Humidity / 10f));
                    break;
                case MessageId.I2CCO2:
                    ID_I2CCO2 co2 = FromBytes<ID_I2CCO2>(datagram, offset, length);
                    // Parts per million.
                    CO2ChangedEvent?.Invoke(this, new CO2ChangedEventArgs(ip, co2.Valid, co2.CO2));
                    break;
                case MessageId.I2CIN2:
                    ID_I2CIN2 input = FromBytes<ID_I2CIN2>(datagram, offset, length);
                    I2CIN2ChangedEvent?.Invoke(this, new I2CIN2ChangedEventArgs(ip, input.Valid, (eInputState)input.InputState));
                    break;
            }
        }

        /// <summary>
        /// The key state holds one bit per key (bit 0: key 1 ... bit 3: key 4); each bit that
        /// changed since the display's last key event is a press or a release of that key.
        /// </summary>
        private void DecodeKeys(IPAddress ip, ID_KEYEVENT_KeyState keys)
        {
            ID_KEYEVENT_KeyState previous;
            lock (_lock)
            {
                Display display = GetDisplay(ip);
                previous = display.Keys;
                display.Keys = keys;
            }
            for (int bit = 0; bit < 4; bit++)
            {
                ID_KEYEVENT_KeyState key = (ID_KEYEVENT_KeyState)(1 << bit);
                if ((keys & key) == (previous & key))
                    continue;
                if ((keys & key) != 0)
                    KeyPressedEvent?.Invoke(this, new KeyStateChangedEventArgs(ip, eKeyState.KeyPressed, (ePositionId)(bit + 1)));
                else
                    KeyReleasedEvent?.Invoke(this, new KeyStateChangedEventArgs(ip, eKeyState.KeyReleased, (ePositionId)(bit + 1)));
            }
        }

        /// <summary>
        /// Raises the proximity, light and motion events for each of those flags that differs from
        /// the display's last state (all three on its first state message).
        /// </summary>
        private void DecodeState(IPAddress ip, ID_STATE_StateFlags flags)
        {
            ID_STATE_StateFlags? previous;
            lock (_lock)
            {
                Display display = GetDisplay(ip);
                previous = display.State;
                display.State = flags;
            }
            if (Changed(previous, flags, ID_STATE_StateFlags.ProximitySensor))
                ProximityChangedEvent?.Invoke(this, new ProximityChangedEventArgs(ip, (flags & ID_STATE_StateFlags.ProximitySensor) != 0 ? eProximityStatus.InRange : eProximityStatus.OutOfRange));
            if (Changed(previous, flags, ID_STATE_StateFlags.LightSensor))
                LightSensorChangedEvent?.Invoke(this, new LightSensorChangedEventArgs(ip, (flags & ID_STATE_StateFlags.LightSensor) != 0 ? eBrightness.Hell : eBrightness.Dunkel));
            if (Changed(previous, flags, ID_STATE_StateFlags.I2CMotionSensor))
                MotionChangedEvent?.Invoke(this, new MotionChangedEventArgs(ip, (flags & ID_STATE_StateFlags.I2CMotionSensor) != 0 ? eMotionStatus.MotionDetected : eMotionStatus.NoMotionDeteced));
        }

        private static bool Changed(ID_STATE_StateFlags? previous, ID_STATE_StateFlags flags, ID_STATE_StateFlags flag)
        {
            return previous == null || (previous.Value & flag) != (flags & flag);
        }

        /// <summary>
        /// Called with the lock held.
        /// </summary>
        private Display GetDisplay(IPAddress ip)
        {
            Display display;
            if (!_displays.TryGetValue(ip, out display))
            {
                display = new Display();
                _displays.Add(ip, display);
            }
            return display;
        }

        /// <summary>
        /// Called with the lock held: binds the local endpoint and starts the thread that receives
        /// on it.
        /// </summary>
        private void Listen()
        {
            UdpClient client = new UdpClient(_localEndPoint);
            _client = client;
            Thread thread = new Thread(() => Receive(client));
            thread.IsBackground = true;
            thread.Start();
        }

        /// <summary>
        /// Receives until the client is closed. A datagram whose handling fails (a subscriber that
        /// throws) is dropped; the next one is received.
        /// </summary>
        private void Receive(UdpClient client)
        {
            while (true)
            {
                IPEndPoint sender = null;
                byte[] datagram;
                try
                {
                    datagram = client.Receive(ref sender);
                }
                catch (Exception)
                {
                    lock (_lock)
                    {
                        if (client != _client)
                            return;
                    }
                    continue;
                }
                try
                {
                    Decode(sender, datagram);
                }
                catch (Exception)
                {
                }
            }
        }

        private void Send<T>(IPAddress ipAddress, MessageId id, T message) where T : struct
        {
            byte[] bytes = ToBytes(message, Marshal.SizeOf(typeof(T)));
            bytes[0] = (byte)bytes.Length;
            bytes[1] = (byte)id;
            lock (_lock)
            {
                ushort actorId = GetDisplay(ipAddress).ActorId;
                bytes[2] = (byte)actorId;
                bytes[3] = (byte)(actorId >> 8);
            }
            SendBytes(ipAddress, bytes);
        }

        /// <summary>
        /// Sends from the listener's socket to the endpoint the display last sent from; a display
        /// that has not sent anything yet can't be reached.
        /// </summary>
        private void SendBytes(IPAddress ipAddress, byte[] bytes)
        {
            UdpClient client;
            IPEndPoint endPoint;
            lock (_lock)
            {
                client = _client;
                endPoint = GetDisplay(ipAddress).EndPoint;
            }
            if (endPoint == null)
                throw new InvalidOperationException("The display at " + ipAddress + " has not reported.");
            client.Send(bytes, bytes.Length, endPoint);
        }

        private static T FromBytes<T>(byte[] bytes, int offset, int length) where T : struct
        {
            byte[] message = new byte[Math.Max(length, Marshal.SizeOf(typeof(T)))];
            Array.Copy(bytes, offset, message, 0, length);
            GCHandle handle = GCHandle.Alloc(message, GCHandleType.Pinned);
            try
            {
                return (T)Marshal.PtrToStructure(handle.AddrOfPinnedObject(), typeof(T));
            }
            finally
            {
                handle.Free();
            }
        }

        private static byte[] ToBytes<T>(T structure, int length) where T : struct
        {
            byte[] bytes = new byte[length];
            GCHandle handle = GCHandle.Alloc(bytes, GCHandleType.Pinned);
            try
            {
                Marshal.StructureToPtr(structure, handle.AddrOfPinnedObject(), false);
            }
            finally
            {
                handle.Free();
            }
            return bytes;
        }
    }
}
