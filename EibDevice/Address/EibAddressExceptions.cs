/*
 * Declares two exception types, one for group addresses and one for individual addresses. Both
 * derive from EibException, so a handler for that base catches either.
 */
using EibDevice.Helper;
using System;

namespace EibDevice.Address
{
    public class EibGroupAddressException : EibException
    {
        public EibGroupAddressException()
        {
        }

        public EibGroupAddressException(string message)
            : base(message)
        {
        }

        public EibGroupAddressException(string message, Exception innerException)
            : base(message, innerException)
        {
        }
    }

    public class EibIndividualAddressException : EibException
    {
        public EibIndividualAddressException()
        {
        }

        public EibIndividualAddressException(string message)
            : base(message)
        {
        }

        /// <summary>
        /// Hands the causing exception to the EibException constructor along with the message.
        /// </summary>
        public EibIndividualAddressException(string message, Exception innerException)
            : base(message, innerException)
        {
        }
    }
}
