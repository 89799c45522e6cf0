using System;
using System.Runtime.Serialization;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Base class for all exceptions that are thrown by this component.
	/// </summary>
	public class KnxIpException : Exception
	{
		#region Construction
		/// <summary>
		/// Constructs this class.
		/// </summary>
		public KnxIpException ( ) : base ( )
		{
			return;
		}

		/// <summary>
		/// Constructs this class.
		/// </summary>
		/// <param name="message">The exception message.</param>
		public KnxIpException ( string message ) : base ( message )
		{
			return;
		}

		/// <summary>
		/// Constructs this class.
		/// </summary>
		/// <param name="message">The exception message.</param>
		/// <param name="inner">The inner exception.</param>
		public KnxIpException ( string message , System.Exception inner ) : base ( message , inner )
		{
			return;
		}

		/// <summary>
		/// Constructs this class.
		/// </summary>
		/// <param name="info">The seialize info.</param>
		/// <param name="context">The streaming context.</param>
		public KnxIpException( SerializationInfo info , StreamingContext context ) : base ( info , context )
		{
			return;
		}

		#endregion
	}



	/// <summary>
	/// This exception is being used when an enumeration/numeric conversion is out of range.
	/// </summary>
	[Serializable]
	public class EnumOutOfRangeException : KnxIpException , ISerializable
	{
		#region Member Variables
		/// <summary>
		/// Holds the rejected value; it stays 0 when a constructor without nValue is used, so a 0
		/// here cannot be told apart from an actual zero input.
		/// </summary>
		private int nValue = 0;
		#endregion


	
		#region Construction
		/// <summary>
		/// Constructor.
		/// </summary>
		public EnumOutOfRangeException ( ) : base ( )
		{
			return;
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="message">The exception message.</param>
		public EnumOutOfRangeException ( string message ) : base ( message )
		{
			return;
		}

		/// <summary>
		/// Constructs this class.
		/// </summary>
		/// <param name="message">The exception message.</param>
		/// <param name="inner">The inner exception.</param>
		public EnumOutOfRangeException ( string message , System.Exception inner ) : base ( message , inner )
		{
			return;
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="message">The exception message.</param>
		/// <param name="nValue">The illegal value.</param>
		public EnumOutOfRangeException ( string message , int nValue ) : base ( message )
		{
			this.nValue = nValue;
			return;
		}



		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="info">The serialize info.</param>
		/// <param name="context">The streaming context.</param>
		public EnumOutOfRangeException( SerializationInfo info , StreamingContext context ) : base ( info , context )
		{
			// The key "Value" must match the one written in GetObjectData, or deserialization
			// throws because the entry is missing.
			this.nValue = info.GetInt32 ("Value");
			return;
		}
		#endregion




		#region Methods
		/// <summary>
		/// The faulty value.
		/// </summary>
		public int Value
		{
			get
			{
				return this.nValue;
			}
		}


		/// <summary>
		/// Used to serialize the data in this object.
		/// </summary>
		/// <param name="info">The serialization info.</param>
		/// <param name="context">The serialization context.</param>
		public override void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			// Let the underlying exception serializes its data.
			base.GetObjectData(info, context);

			// Serialize our class specific data.
			info.AddValue("Value", nValue);
		}

		
		/// <summary>
		/// Returns the exception message.
		/// </summary>
		public override string Message
		{
			// The message is built on each read, so base.Message plus a new line plus "Value: n"
			// appears wherever Message is logged. For example, "bad type" with 7 gives "bad type",
			// then "Value: 7" on the next line.
			get
			{
				string strNewLine = System.Environment.NewLine;
				string strInnerMessage = string.Format ("Value: {0}", this.nValue);
				return base.Message + strNewLine + strInnerMessage;
			}
		}
		#endregion
	}





	/// <summary>
	/// This exception is being used when a communications object have failed to
	/// connect to the server.
	/// </summary>
	[Serializable]
	public class EibnetIpConnectException : ApplicationException, ISerializable
	{
		#region Member Variables
		/// <summary>
		/// This class derives from ApplicationException, not KnxIpException, so a catch for
		/// KnxIpException does not catch it.
		/// </summary>
		private byte byErrorCode = 0;
		#endregion

		#region Construction
		/// <summary>
		/// Constructor.
		/// </summary>
		public EibnetIpConnectException ( ) : base ( )
		{
			return;
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="message">The exception message.</param>
		public EibnetIpConnectException ( string message ) : base ( message )
		{
			return;
		}


		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="message">The exception message.</param>
		/// <param name="inner">The inner exception.</param>
		public EibnetIpConnectException ( string message , System.Exception inner ) : base ( message , inner )
		{
			return;
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="message">The exception message.</param>
		/// <param name="byValue">The eibnetip error value.</param>
		public EibnetIpConnectException ( string message , byte byValue ) : base ( message )
		{
			this.byErrorCode = byValue;
			return;
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="info">The serialize info.</param>
		/// <param name="context">The streaming context.</param>
		public EibnetIpConnectException( SerializationInfo info , StreamingContext context ) : base ( info , context )
		{
			// Reads the "ErrorCode" entry that GetObjectData writes; renaming the key on one side
			// only breaks deserialization.
			this.byErrorCode = info.GetByte ("ErrorCode");
			return;
		}
		#endregion




		#region Methods
		/// <summary>
		/// The error value.
		/// </summary>
		public byte ErrorCode
		{
			get
			{
				return this.byErrorCode;
			}
		}

		
		/// <summary>
		/// Used to serialize the data in this object.
		/// </summary>
		/// <param name="info">The serialization info.</param>
		/// <param name="context">The serialization context.</param>
		public override void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			// Let the underlying exception serializes its data.
			base.GetObjectData(info, context);

			// Serialize our class specific data.
			info.AddValue("ErrorCode", byErrorCode );
		}

		
		/// <summary>
		/// Returns the exception message.
		/// </summary>
		public override string Message
		{
			// The error code is printed in decimal after a new line, so a code of 0x24 shows up as
			// "Error Code: 36".
			get
			{
				string strNewLine = System.Environment.NewLine;
				string strInnerMessage = string.Format ("Error Code: {0}", this.byErrorCode);
				return base.Message + strNewLine + strInnerMessage;
			}
		}
		#endregion
	}







	/// <summary>
	/// This exception is being used when a communication object have failed to
	/// disconnect from the server.
	/// </summary>
	[Serializable]
	public class EibnetIpDisconnectException : ApplicationException, ISerializable
	{
		#region Member Variables
		/// <summary>
		/// Like the connect exception, this derives from ApplicationException and is not part of
		/// the KnxIpException family.
		/// </summary>
		private byte byErrorCode = 0;
		#endregion

		#region Construction
		/// <summary>
		/// Constructor.
		/// </summary>
		public EibnetIpDisconnectException ( ) : base ( )
		{
			return;
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="message">The exception message.</param>
		public EibnetIpDisconnectException ( string message ) : base ( message )
		{
			return;
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="message">The exception message.</param>
		/// <param name="inner">The inner exception.</param>
		public EibnetIpDisconnectException ( string message , System.Exception inner ) : base ( message , inner )
		{
			return;
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="message">The exception message.</param>
		/// <param name="byValue">The eibnetip error value.</param>
		public EibnetIpDisconnectException ( string message , byte byValue ) : base ( message )
		{
			this.byErrorCode = byValue;
			return;
		}

		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="info">The serialize info.</param>
		/// <param name="context">The streaming context.</param>
		public EibnetIpDisconnectException( SerializationInfo info , StreamingContext context ) : base ( info , context )
		{
			// Reads the "ErrorCode" entry that GetObjectData writes; both sides must use the same
			// key.
			this.byErrorCode = info.GetByte ("ErrorCode");
			return;
		}
		#endregion




		#region Methods
		/// <summary>
		/// The error value.
		/// </summary>
		public byte ErrorCode
		{
			get
			{
				return this.byErrorCode;
			}
		}

		
		/// <summary>
		/// Used to serialize the data in this object.
		/// </summary>
		/// <param name="info">The serialization info.</param>
		/// <param name="context">The serialization context.</param>
		public override void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			// Let the underlying exception serializes its data.
			base.GetObjectData(info, context);

			// Serialize our class specific data.
			info.AddValue("ErrorCode", byErrorCode );
		}

		
		/// <summary>
		/// Returns the exception message.
		/// </summary>
		public override string Message
		{
			get
			{
				string strNewLine = System.Environment.NewLine;
				string strInnerMessage = string.Format ("Error Code: {0}", this.byErrorCode);
				return base.Message + strNewLine + strInnerMessage;
			}
		}
		#endregion
	}
}
