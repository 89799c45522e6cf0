/*
 * Represents a description response as a CEibnetIpMsgHeader10 header and a
 * CDescriptionResponseBody; the base class does the byte work, and the two properties retype the
 * shared base fields.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CDescriptionResponse.
	/// </summary>
	public class CDescriptionResponse:CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CDescriptionResponse()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CDescriptionResponseBody();
			// The header's service type comes from the body, keeping header and body consistent
			// for a new response.
			Header.ServiceType = Body.ServiceType;
		}
		public CDescriptionResponse( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CDescriptionResponse( CEibnetIpMsg GenericMsg )
		{
			// Only a generic message carrying the description response type is reparsed into this
			// class; any other throws ApplicationException.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeDescriptionResponse )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CDescriptionResponse cannot be instantiated by generic message that is no description request");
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
		public CDescriptionResponseBody Body
		{
			get
			{ 
				// Casts the base body field to CDescriptionResponseBody; another body type stored
				// through the base makes this throw InvalidCastException.
				return (CDescriptionResponseBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}
	}
}
