/*
 * Represents a device configuration request as a CEibnetIpMsgHeader10 header and a
 * CDeviceConfigurationRequestBody, built empty, from bytes or from a matching generic message,
 * with byte work done by the base class.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CDeviceConfigurationRequest.
	/// </summary>
	public class CDeviceConfigurationRequest: CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CDeviceConfigurationRequest()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CDeviceConfigurationRequestBody();
			// Copying the body's service type into the header labels the new message as a device
			// configuration request.
			Header.ServiceType = Body.ServiceType;
		}
		public CDeviceConfigurationRequest( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CDeviceConfigurationRequest( CEibnetIpMsg GenericMsg )
		{
			// Only a generic message of the device configuration request type is accepted and
			// reparsed; others throw ApplicationException.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeDeviceConfigurationRequest )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CDeviceConfiguratoinRequest cannot be instantiated by generic message that is no device configuration request");
		}
		public override CoreResult ToProtocolRep(ref ArrayList Packet)
		{
			CoreResult ExitCode = CoreResult.CoreResultNoError;
	
			// The base writes the packet; this override returns CoreResultNoError to its caller.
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
		public CDeviceConfigurationRequestBody Body
		{
			get
			{ 
				return (CDeviceConfigurationRequestBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}
	}
}
