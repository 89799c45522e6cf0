/*
 * Represents a connect request as a base message whose header is a CEibnetIpMsgHeader10 and whose
 * body is a CConnectRequestBody; the overrides hand all byte work to the base class.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CConnectRequest.
	/// </summary>
	public class CConnectRequest : CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CConnectRequest()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CConnectRequestBody();
			// Copying the body's service type into the header makes a new message identify itself
			// as a connect request.
			Header.ServiceType = Body.ServiceType;
		}
		public CConnectRequest( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CConnectRequest( CEibnetIpMsg GenericMsg )
		{
			// Only a generic message whose body is a connect request is accepted: it is serialized
			// and parsed again into this type, else ApplicationException is thrown.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeConnectRequest )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CConnectRequest cannot be instantiated by generic message that is no connect request");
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
		public CConnectRequestBody Body
		{
			get
			{ 
				return (CConnectRequestBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}
	}
}
