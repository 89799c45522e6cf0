using System;
using System.Diagnostics;

namespace InterfacesAndClasses
{
    /// <summary>
    /// Error reporter of one module: it keeps the module's name and source and the last error
    /// raised, and writes each error to the trace output.
    /// </summary>
    public class ErrorPointer
    {
        public enum ErrorType
        {
            GeneralError = 1
        }

        /// <summary>
        /// Raised with each error of any module, so that the program can list them
        /// (InterfacesAndClasses.ErrorHandler).
        /// </summary>
        public static event Action<ErrorPointer, string, int, string, string> ErrorRaised;

        public ErrorPointer() : this(string.Empty, string.Empty)
        {
        }

        public ErrorPointer(string displayName) : this(displayName, string.Empty)
        {
        }

        public ErrorPointer(string displayName, string source)
        {
            DisplayName = displayName;
            Source = source;
        }

        public string DisplayName { get; private set; }
        public string Source { get; private set; }
        public bool Started { get; private set; }

        /// <summary>
        /// Number of the last error raised; 0 while none was raised.
        /// </summary>
        public int Number { get; private set; }

        public void Start()
        {
            Started = true;
        }

        public void RaiseError(string where, int number, string message, string source)
        {
            Number = number;
            Trace.TraceError("{0} ({1}) {2}: [{3}] {4} {5}", DisplayName, Source, where, number, message, source);
            ErrorRaised?.Invoke(this, where, number, message, source);
        }

        public void RaiseError(string where, ErrorType errorType, string message, string source)
        {
            RaiseError(where, (int)errorType, message, source);
        }
    }
}
