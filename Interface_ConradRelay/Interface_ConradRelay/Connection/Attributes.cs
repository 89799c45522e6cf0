/*
 * Defines the payloads for two kinds of events: one wraps a received byte array, and the other
 * pairs a connection flag with a text for display.
 */
using System;

namespace Interface_ConradRelay.Connection
{
    #region [EventArgs]
    public class DataReceivedEventArgs : EventArgs
    {
        private byte[] _bytes;
        public DataReceivedEventArgs(byte[] bytes) 
        { 
            // Keeps the caller's array reference without copying it, so later changes to that
            // array show through Bytes.
            _bytes = bytes; 
        }
        public byte[] Bytes { get => _bytes; set => _bytes = value; }
    }

    public class ConnectionStateEventArgs : EventArgs
    {
        private bool _hasConnection;
        private string displayText;

        public ConnectionStateEventArgs(bool hasConnection, string displayText)
        {
            _hasConnection = hasConnection;
            this.displayText = displayText;
        }

        public bool HasConnection { get => _hasConnection; set => _hasConnection = value; }
        public string DisplayText { get => displayText; set => displayText = value; }
    }
    #endregion
}
