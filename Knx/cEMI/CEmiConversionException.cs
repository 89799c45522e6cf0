/*
 * Exception for a failed conversion that can carry a numeric service code, keep it across
 * serialization, and append it to the message text.
 */
using System;
using System.Runtime.Serialization;
using Knx.Auxiliary;

namespace Knx.cEMI
{
	[Serializable()]
	public class CEmiConversionException : System.ApplicationException
	{
		public CEmiConversionException() : base()
		{
		}
		public CEmiConversionException(string message) : base(message)
		{
		}
		public CEmiConversionException(string message, System.Exception inner) : base(message, inner)
		{
		}
		public CEmiConversionException(string message, int nValue) : base(message)
		{
			// Only this constructor sets the code; the others leave it at 0.
			nServiceCode = nValue;
		}

		private int nServiceCode;

		// constructor required for serialization
		public CEmiConversionException(SerializationInfo info, StreamingContext context) : base(info, context)
		{
			// Reads the code under the same "ServiceCode" key that GetObjectData writes; a missing
			// key throws SerializationException.
			nServiceCode = info.GetInt32("ServiceCode");
		}

		public int ServiceCode
		{
			get
			{
				return nServiceCode;
			}
		}

		// serializer
		// This method is called on serialization.
		public override void GetObjectData(SerializationInfo info,StreamingContext context)
		{
			base.GetObjectData (info,context);
			// The key must match the one read back by the serialization constructor.
			info.AddValue("ServiceCode", nServiceCode); 
		}

		/// <summary>
		/// returns the exception message with the unsupported service code
		/// </summary>
		public override string Message
		{
			get
			{
				// With code 41 the text reads "Service code 41 is not supported." on a new line
				// after the base message; without a code it reads 0.
				string sServiceCodeMessage = string.Format("Service code {0} is not supported.", nServiceCode);
				return base.Message + System.Environment.NewLine + sServiceCodeMessage;
			}
		}
	}
}
