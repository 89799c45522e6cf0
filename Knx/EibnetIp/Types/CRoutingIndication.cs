/*
 * Represents a routing indication as a CEibnetIpMsgHeader10 header plus a CRoutingIndicationBody,
 * built empty, from bytes or from a matching generic message, with the base class doing the byte
 * work.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CRoutingIndication.
	/// </summary>
	public class CRoutingIndication: CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CRoutingIndication()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CRoutingIndicationBody();
			// Copying the body's service type into the header keeps a new routing indication
			// self-describing.
			Header.ServiceType = Body.ServiceType;
		}
		public CRoutingIndication( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CRoutingIndication( CEibnetIpMsg GenericMsg )
		{
			// Any generic message not typed as a routing indication throws ApplicationException; a
			// match is reparsed from its bytes.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeRoutingIndication )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CRoutingIndication cannot be instantiated by generic message that is no routing indication");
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

			// Parsing is left to the base; this override always reports CoreResultNoError.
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
		public CRoutingIndicationBody Body
		{
			get
			{ 
				return (CRoutingIndicationBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}
	}
}
