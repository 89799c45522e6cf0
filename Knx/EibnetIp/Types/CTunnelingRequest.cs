/*
 * Represents a tunneling request as a CEibnetIpMsgHeader10 header and a CTunnelingRequestBody,
 * built empty, from bytes or from a matching generic message, with all byte work done by the base
 * class.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	public class CTunnelingRequest: CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CTunnelingRequest()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CTunnelingRequestBody();
			// Copying the body's service type labels a new message as a tunneling request before
			// serialization.
			Header.ServiceType = Body.ServiceType;
		}
		public CTunnelingRequest( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CTunnelingRequest( CEibnetIpMsg GenericMsg )
		{
			// Only a generic message typed as a tunneling request is reparsed into this class; any
			// other throws ApplicationException.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeTunnelingRequest )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CTunnelingRequest cannot be instantiated by generic message that is no tunneling request");
		}

		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult ExitCode = CoreResult.CoreResultNoError;
	
			// The base writes the packet; callers get CoreResultNoError from this override.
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
		public CTunnelingRequestBody Body
		{
			get
			{ 
				return (CTunnelingRequestBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}

	}
}
