using System;


namespace PlcHandlerNet
{
    /// <summary>
    /// Thrown by Plc.CheckResult for an error code it does not let pass; the message names the code.
    /// </summary>
    public class PlcHandlerException : Exception
    {
        public PlcHandlerException(Error error)
            : base(error.ToString())
        {
        }
    }
}
