using System;
using System.IO.Ports;
using System.Threading;

namespace Interface_ConradRelay.Connection
{
    /// <summary>
    /// Reads an open serial port on a thread of its own and hands each block of bytes on, as
    /// SerialPort.DataReceived, which Mono never raises, would. The relay card's and the EnOcean
    /// transceiver's serial connections read their ports through it. It ends when a read fails (the
    /// port closed). Mono's exit waits for a thread blocked in a port's read, in the background or
    /// not, until the port closes; so the port is closed when the process exits.
    /// </summary>
    public static class SerialPortReader
    {
        public static void Start(SerialPort port, Action<byte[]> received)
        {
            Thread reader = new Thread(() => Read(port, received));
            reader.IsBackground = true;
            reader.Start();
            AppDomain.CurrentDomain.ProcessExit += delegate { port.Close(); };
        }

        private static void Read(SerialPort port, Action<byte[]> received)
        {
            byte[] buffer = new byte[256];
            while (true)
            {
                int count;
                try
                {
                    count = port.Read(buffer, 0, buffer.Length);
                }
                catch (Exception)
                {
                    return;
                }
                byte[] bytes = new byte[count];
                Array.Copy(buffer, bytes, count);
                received(bytes);
            }
        }
    }
}
