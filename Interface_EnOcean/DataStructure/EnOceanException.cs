using System;

namespace Interface_EnOcean.DataStructure
{
    /// <summary>
    /// Raised when bytes do not form the packet or telegram they are read as.
    /// </summary>
    public class EnOceanException : Exception
    {
        public EnOceanException(string message)
            : base(message)
        {
        }
    }
}
