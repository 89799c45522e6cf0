/*
 * Represents a connect response, pairing a CEibnetIpMsgHeader10 header with a
 * CConnectResponseBody, and lists the status values such a response can carry.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CConnectResponse.
	/// </summary>
	public class CConnectResponse : CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CConnectResponse()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CConnectResponseBody();
			// The header's service type is taken from the body so both agree before the first
			// serialization.
			Header.ServiceType = Body.ServiceType;
		}
		public CConnectResponse( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CConnectResponse( CEibnetIpMsg GenericMsg )
		{
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeConnectResponse )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CConnectResponse cannot be instantiated by generic message that is no connect response");
		}
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult ExitCode = CoreResult.CoreResultNoError;
	
			// Serialization is done by the base class; the caller always gets CoreResultNoError
			// back from this override.
			base.ToProtocolRep( ref Packet );

			return ExitCode;
		}
		public override CoreResult Initialize(ref ArrayList Packet)
		{
			CoreResult ExitCode = CoreResult.CoreResultNoError;

			base.Initialize( ref Packet );

			return ExitCode;
		}
		public override int GetSize( int nDerivedTotalSize )
		{
			return base.GetSize( 0 );
		}

		public CEibnetIpMsgHeader10 Header
		{
			get
			{ 
				// Casts the base header field; a header of another type stored there through the
				// base throws InvalidCastException.
				return (CEibnetIpMsgHeader10)this.m_MsgHeader; 
			}
			set
			{ 
				this.m_MsgHeader = value; 
			}
		}
		public CConnectResponseBody Body
		{
			get
			{ 
				return (CConnectResponseBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}


		/// <summary>
		/// Named status values: E_NO_ERROR is 0x00 and the others run from 0x22 to 0x24.
		/// </summary>
		public enum StatusCode {
			E_NO_ERROR			= 0x00,
			E_CONNECTION_TYPE	= 0x22,
			E_CONNECTION_OPTION	= 0x23,
			E_NO_MORE_CONNECTIONS = 0x24
			};
	}
}
