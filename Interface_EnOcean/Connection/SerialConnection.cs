using System;
using System.IO.Ports;
using Interface_ConradRelay.Connection;

namespace Interface_EnOcean.Connection
{
    /// <summary>
    /// Link to an EnOcean transceiver on a serial port (8 data bits, no parity, one stop bit).
    /// </summary>
    public class SerialConnection : IConnection
    {
        private readonly SerialPort _Port;

        public SerialConnection(string portName, int baudRate)
        {
            _Port = new SerialPort(portName, baudRate, Parity.None, 8, StopBits.One);
        }

        public event EventHandler<DataReceivedEventArgs> DataReceived;

        public event EventHandler<ConnectionStateEventArgs> ConnectionStateChanged;

        public bool HasConnection()
        {
            return _Port.IsOpen;
        }

        /// <summary>
        /// Opens the port and starts reading it; a port that is not there throws, and no state
        /// change is raised.
        /// </summary>
        public void OpenConnection()
        {
            _Port.Open();
            SerialPortReader.Start(_Port, OnDataReceived);
            OnConnectionStateChanged();
        }

        public void CloseConnection()
        {
            _Port.Close();
            OnConnectionStateChanged();
        }

        public string ShortDisplayText
        {
            get { return _Port.PortName + " (" + _Port.BaudRate + ")"; }
        }

        public string TypeAsString
        {
            get { return "Serial"; }
        }

        public void SendData(byte[] bytes)
        {
            _Port.Write(bytes, 0, bytes.Length);
        }

        private void OnConnectionStateChanged()
        {
            if (ConnectionStateChanged != null)
            {
                ConnectionStateChanged(this, new ConnectionStateEventArgs(_Port.IsOpen, ShortDisplayText));
            }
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
