using System;

namespace SydaRio.Remoting.Interface
{
    /// <summary>
    /// A running SydaRio instance as published over IPC remoting at
    /// <c>ipc://SydaRio.Remoting.{remoteid}/RemotingInstance</c>.
    /// </summary>
    public interface ISydaRioInstance
    {
        /// <summary>
        /// Path of the log file the instance writes.
        /// </summary>
        string LogFilePath { get; }

        /// <summary>
        /// Version of the SydaRio program.
        /// </summary>
        Version Version { get; }

        /// <summary>
        /// Progress of the running configuration in percent (0 to 100).
        /// </summary>
        int Progress { get; }

        State State { get; }

        /// <summary>
        /// Text describing the result once the configuration has finished.
        /// </summary>
        string ResultText { get; }

        int LogEntryCount { get; }

        string GetLogEntry(int index);

        /// <summary>
        /// Closes the instance.
        /// </summary>
        void Close();

        /// <summary>
        /// Cancels the running configuration; <c>false</c> if none is running.
        /// </summary>
        bool Cancel();

        bool Show();

        bool Hide();
    }
}
