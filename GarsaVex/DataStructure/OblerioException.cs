/*
 * Defines an exception type with no members of its own beyond constructors forwarding to
 * Exception.
 */
using System;

namespace GarsaVex.DataStructure
{
    public class OblerioException : Exception
    {
        public OblerioException() : base() { }
        public OblerioException(string message) : base(message) { }
        /// <summary>
        /// Keeps the causing exception available as InnerException.
        /// </summary>
        public OblerioException(string message, Exception innerException) : base(message, innerException) { }
    }
}
