/*
 * Represents a connection state response with a CEibnetIpMsgHeader10 header and a
 * CConnectionStateResponseBody, and names the status values it can report. Building, parsing and
 * sizing follow the base message class.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CConnectionStateResponse.
	/// </summary>
	public class CConnectionStateResponse : CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CConnectionStateResponse()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CConnectionStateResponseBody();
			// Gives the header the body's service type so a new response is labelled correctly.
			Header.ServiceType = Body.ServiceType;
		}
		public CConnectionStateResponse( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CConnectionStateResponse( CEibnetIpMsg GenericMsg )
		{
			// Accepts only a generic message typed as a connection state response, reparsing its
			// bytes; anything else throws ApplicationException.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeConnectionStateResponse )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CConnectionStateResponse cannot be instantiated by generic message that is no connection state response");
		}
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult ExitCode = CoreResult.CoreResultNoError;
	
			base.ToProtocolRep( ref Packet );

			return ExitCode;
		}
		/// <summary>
		/// Parsing is left to the base; this override reports CoreResultNoError to its caller.
		/// </summary>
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
		public CConnectionStateResponseBody Body
		{
			get
			{ 
				return (CConnectionStateResponseBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}


		/// <summary>
		/// Status values a connection state response can report; only E_NO_ERROR is zero.
		/// </summary>
		public enum StatusCode {
			E_NO_ERROR			= 0x00,
			E_CONNECTION_ID		= 0x21,
			E_DATA_CONNECTION	= 0x26,
			E_KNX_CONNECTION	= 0x27  
		}
	}
}
