using System;

namespace EibDevice.Helper
{
    /// <summary>
    /// Adds no state; each constructor forwards to the matching base Exception constructor.
    /// </summary>
    public class EibException : Exception
    {
        public EibException()
        {
        }

        public EibException(string message): base(message)
        {
        }

        /// <summary>
        /// Keeps the cause as InnerException.
        /// </summary>
        public EibException(string message, Exception innerException): base(message, innerException)
        {
        }
    }
}
