/*
 * Represents a tunneling acknowledgement with a CEibnetIpMsgHeader10 header and a
 * CTunnelingAckBody. It can be built empty, from bytes, from a matching generic message, or as the
 * reply to a tunneling request whose connection header it reuses.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	public class CTunnelingAck: CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CTunnelingAck()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CTunnelingAckBody();
			// Header and body agree on the service type from the start.
			Header.ServiceType = Body.ServiceType;
		}
		public CTunnelingAck( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CTunnelingAck( CEibnetIpMsg GenericMsg )
		{
			// A generic message must be typed as a tunneling ack to be reparsed here; anything
			// else throws ApplicationException.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeTunnelingAck )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CTunnelingAck cannot be instantiated by generic message that is no tunneling ACK");
		}
		public CTunnelingAck( CTunnelingRequest treq )
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CTunnelingAckBody();
			Header.ServiceType = Body.ServiceType;

			// The ack takes its connection header from the request body, so it answers that
			// request on the same connection.
			Body.ConnectionHeader = treq.Body.ConnectionHeader;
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
		public CTunnelingAckBody Body
		{
			get
			{ 
				// Casts the base body field; another body type stored through the base throws
				// InvalidCastException.
				return (CTunnelingAckBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}
	}
}
