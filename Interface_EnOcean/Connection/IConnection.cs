/*
 * Contract for a link that can be opened, closed and checked for a connection, sends raw byte
 * arrays, and raises events for received data and connection state changes.
 */
using System;
using Interface_ConradRelay.Connection;

namespace Interface_EnOcean.Connection
{
    public interface IConnection
    {
        bool HasConnection();

        void OpenConnection();

        void CloseConnection();

        string ShortDisplayText { get; }

        string TypeAsString { get; }

        void SendData(byte[] bytes);

        event EventHandler<DataReceivedEventArgs> DataReceived;

        event EventHandler<ConnectionStateEventArgs> ConnectionStateChanged;
    }
}
