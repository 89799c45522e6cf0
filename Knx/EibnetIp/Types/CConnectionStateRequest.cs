/*
 * Represents a connection state request as a CEibnetIpMsgHeader10 header plus a
 * CConnectionStateRequestBody, built empty, from bytes or from a matching generic message.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CConnectionStateRequest.
	/// </summary>
	public class CConnectionStateRequest : CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CConnectionStateRequest()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CConnectionStateRequestBody();
			// Setting the header's service type from the body keeps the two in step for a newly
			// built request.
			Header.ServiceType = Body.ServiceType;
		}
		public CConnectionStateRequest( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CConnectionStateRequest( CEibnetIpMsg GenericMsg )
		{
			// The generic message must report the connection state request type; its bytes are
			// then reparsed into this class, and any other type raises ApplicationException.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeConnectionStateRequest )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CConnectionStateRequest cannot be instantiated by generic message that is no connection state request");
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
			// The incoming size argument is not used and 0 is passed on, so the result is whatever
			// the base computes from 0.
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
		public CConnectionStateRequestBody Body
		{
			get
			{ 
				return (CConnectionStateRequestBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}
	}
}
