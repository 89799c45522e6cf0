/*
 * Declares EibDptException, a subclass of EibException with the usual empty, message-only and
 * message-plus-cause constructors, each passing its arguments to the base.
 */
using System;

namespace EibDevice.DPT
{
    using EibDevice.Helper;

    public class EibDptException : EibException
    {
        public EibDptException()
        {
        }

        public EibDptException(string message)
            : base(message)
        {
        }

        public EibDptException(string message, Exception innerException)
            : base(message, innerException)
        {
        }
    }
}
