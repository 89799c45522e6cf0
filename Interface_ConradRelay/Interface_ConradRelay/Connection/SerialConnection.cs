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
        }

        public event EventHandler<DataReceivedEventArgs> DataReceived;

        public event EventHandler<ConnectionStateEventArgs> ConnectionStateChanged;

        /// <summary>
        /// Opens the port and starts reading it; a port that is not there throws, and no state
        /// change is raised.
        /// </summary>
        public void OpenConnection()
        {
            _Port.Open();
            SerialPortReader.Start(_Port, OnDataReceived);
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

        private void OnDataReceived(byte[] bytes)
        {
            if (DataReceived != null)
            {
                DataReceived(this, new DataReceivedEventArgs(bytes));
            }
        }
    }
}
