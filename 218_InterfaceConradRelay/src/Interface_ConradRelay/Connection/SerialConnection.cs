using System;
using System.IO.Ports;

namespace Interface_ConradRelay.Connection
{
    /// <summary>
    /// Link to the relay cards on a serial port (8 data bits, no parity, one stop bit).
    /// </summary>
    internal class SerialConnection
    {
        private readonly SerialPort _Port;

        public SerialConnection(string portName, int baudRate)
        {
            _Port = new SerialPort(portName, baudRate, Parity.None, 8, StopBits.One);
            _Port.DataReceived += Port_DataReceived;
        }

        public event EventHandler<DataReceivedEventArgs> DataReceived;

        public event EventHandler<ConnectionStateEventArgs> ConnectionStateChanged;

        /// <summary>
        /// Opens the port; a port that is not there throws, and no state change is raised.
        /// </summary>
        public void OpenConnection()
        {
            _Port.Open();
            if (ConnectionStateChanged != null)
            {
                ConnectionStateChanged(this, new ConnectionStateEventArgs(_Port.IsOpen, ShortDisplayText));
            }
        }

        public string ShortDisplayText
        {
            get { return _Port.PortName + " (" + _Port.BaudRate + ")"; }
        }

        public void SendData(byte[] bytes)
        {
            _Port.Write(bytes, 0, bytes.Length);
        }

        private void Port_DataReceived(object sender, SerialDataReceivedEventArgs e)
        {
            byte[] bytes = new byte[_Port.BytesToRead];
            int count = _Port.Read(bytes, 0, bytes.Length);
            if (count < bytes.Length)
            {
                Array.Resize(ref bytes, count);
            }
            if (DataReceived != null)
            {
                DataReceived(this, new DataReceivedEventArgs(bytes));
            }
        }
    }
}
