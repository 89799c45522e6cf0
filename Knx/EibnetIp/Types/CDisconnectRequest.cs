/*
 * Represents a disconnect request as a CEibnetIpMsgHeader10 header with a CDisconnectRequestBody;
 * serialization, parsing and sizing are delegated to the base message class.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CDisconnectRequest.
	/// </summary>
	public class CDisconnectRequest : CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CDisconnectRequest()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CDisconnectRequestBody();
			// The header is given the body's service type so a new message reads as a disconnect
			// request.
			Header.ServiceType = Body.ServiceType;
		}
		public CDisconnectRequest( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CDisconnectRequest( CEibnetIpMsg GenericMsg )
		{
			// Accepts a generic message only if it is typed as a disconnect request, reparsing its
			// bytes; anything else throws ApplicationException.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeDisconnectRequest )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CDisconnectRequest cannot be instantiated by generic message that is no disconnect request");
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
				// Casts the base header field; a header of another type stored through the base
				// throws InvalidCastException here.
				return (CEibnetIpMsgHeader10)this.m_MsgHeader; 
			}
			set
			{ 
				this.m_MsgHeader = value; 
			}
		}
		public CDisconnectRequestBody Body
		{
			get
			{ 
				return (CDisconnectRequestBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}
	}
}
