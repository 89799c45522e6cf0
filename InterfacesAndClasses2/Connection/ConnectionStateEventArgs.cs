using System;

namespace InterfacesAndClasses2.Connection
{
    /// <summary>
    /// Reports whether a bus connection is up, together with the text the user sees for that state.
    /// </summary>
    public class ConnectionStateEventArgs : EventArgs
    {
        public ConnectionStateEventArgs(bool hasConnection, string displayText)
        {
            HasConnection = hasConnection;
            DisplayText = displayText;
        }

        public bool HasConnection { get; }

        public string DisplayText { get; }
    }
}
