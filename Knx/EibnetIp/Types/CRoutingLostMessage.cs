/*
 * Represents a routing lost message as a CEibnetIpMsgHeader10 header and a
 * CRoutingLostMessageBody, with serialization, parsing and sizing left to the base message class.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CRoutingLostMessage.
	/// </summary>
	public class CRoutingLostMessage : CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CRoutingLostMessage()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CRoutingLostMessageBody();
			// The header takes the body's service type so the new message is labelled as routing
			// lost.
			Header.ServiceType = Body.ServiceType;
		}
		public CRoutingLostMessage( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CRoutingLostMessage( CEibnetIpMsg GenericMsg )
		{
			// Only a generic message of the routing lost type is accepted; its bytes are parsed
			// again into this class, otherwise ApplicationException is thrown.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeRoutingLostMessage )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CRoutingLostMessage cannot be instantiated by generic message that is no routing lost message");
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
			// The argument is not used; 0 goes to the base, whose result is returned.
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
		public CRoutingLostMessageBody Body
		{
			get
			{ 
				return (CRoutingLostMessageBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}
	}
}
