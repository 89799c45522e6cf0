/*
 * Base exception for KNX connection failures, thrown by KnxInteropConnection when no group data
 * object exists or Falcon returns an error.
 */
using System;

namespace Interface_EIB_Connection;

public class KnxException : Exception
{
    public KnxException()
    {
    }

    public KnxException(string message) 
        : base(message)
    {
    }

    public KnxException(string message, Exception innerException) 
        : base(message, innerException)
    {
    }
}
