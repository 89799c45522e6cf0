/*
 * Represents a disconnect response with a CEibnetIpMsgHeader10 header and a
 * CDisconnectResponseBody, and names its single status value. Byte conversion and sizing are
 * handled by the base message class.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CDisconnectResponse.
	/// </summary>
	public class CDisconnectResponse : CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CDisconnectResponse()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CDisconnectResponseBody();
			// The header's service type is set from the body so both describe a disconnect
			// response.
			Header.ServiceType = Body.ServiceType;
		}
		public CDisconnectResponse( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CDisconnectResponse( CEibnetIpMsg GenericMsg )
		{
			// A generic message must carry the disconnect response type; it is then round-tripped
			// through bytes into this class, otherwise ApplicationException is thrown.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeDisconnectResponse )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CDisconnectResponse cannot be instantiated by generic message that is no disconnect response");
		}
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult ExitCode = CoreResult.CoreResultNoError;
	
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
				return (CEibnetIpMsgHeader10)this.m_MsgHeader; 
			}
			set
			{ 
				this.m_MsgHeader = value; 
			}
		}
		public CDisconnectResponseBody Body
		{
			get
			{ 
				return (CDisconnectResponseBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}


		/// <summary>
		/// E_NO_ERROR, 0x00, is the only status value named here.
		/// </summary>
		public enum StatusCode {
			E_NO_ERROR			= 0x00
		}
	}
}
