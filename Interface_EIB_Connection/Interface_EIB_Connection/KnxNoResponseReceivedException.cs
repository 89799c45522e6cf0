/*
 * Subtype of KnxException whose constructors only forward to the base ones, so any handler
 * catching KnxException also catches it.
 */
using System;

namespace Interface_EIB_Connection;

public class KnxNoResponseReceivedException : KnxException
{
    public KnxNoResponseReceivedException()
    {
    }

    public KnxNoResponseReceivedException(string message) 
        : base(message)
    {
    }

    public KnxNoResponseReceivedException(string message, Exception innerException) 
        : base(message, innerException)
    {
    }
}
