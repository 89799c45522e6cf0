/*
 * Represents a description request as a CEibnetIpMsgHeader10 header and a CDescriptionRequestBody,
 * with all serialization, parsing and sizing done by the base message class.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CDescriptionRequest.
	/// </summary>
	public class CDescriptionRequest:CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CDescriptionRequest()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CDescriptionRequestBody();
			// The header copies the body's service type so a fresh request is labelled as a
			// description request.
			Header.ServiceType = Body.ServiceType;
		}
		public CDescriptionRequest( byte[] abyPacket )
		{
			// Parses the bytes through the base Initialize overload; unlike the generic-message
			// constructor, no service type check is made here.
			Initialize( abyPacket );
		}
		public CDescriptionRequest( CEibnetIpMsg GenericMsg )
		{
			// Other service types throw ApplicationException; a match is round-tripped through
			// bytes into this class.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeDescriptionRequest )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CDescriptionRequest cannot be instantiated by generic message that is no description request");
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
		public CDescriptionRequestBody Body
		{
			get
			{ 
				return (CDescriptionRequestBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}
	}
}
