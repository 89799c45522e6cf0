/*
 * Represents a device configuration acknowledgement with a CEibnetIpMsgHeader10 header and a
 * CDeviceConfigurationAckBody. Besides the usual empty, byte and generic-message constructors, it
 * can be built as the reply to a device configuration request, taking that request's connection
 * header.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// Summary description for CDeviceConfigurationACK.
	/// </summary>
	public class CDeviceConfigurationAck: CEibnetIpMsg
	{
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CDeviceConfigurationAck()
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CDeviceConfigurationAckBody();
			// Header and body share one service type from the start, so the ack is labelled before
			// anything is serialized.
			Header.ServiceType = Body.ServiceType;
		}
		public CDeviceConfigurationAck( byte[] abyPacket )
		{
			Initialize( abyPacket );
		}
		public CDeviceConfigurationAck( CEibnetIpMsg GenericMsg )
		{
			// A generic message must report the device configuration ack type to be reparsed here;
			// otherwise ApplicationException is thrown.
			if( GenericMsg.Body.ServiceType == SvcType.ServiceTypeDeviceConfigurationAck )
				Initialize( GenericMsg.ToProtocolRep() );
			else
				throw new System.ApplicationException("CDeviceConfiguratoinAck cannot be instantiated by generic message that is no device configuration ACK");
		}
		public CDeviceConfigurationAck( CDeviceConfigurationRequest treq )
		{
			m_MsgHeader = new CEibnetIpMsgHeader10();
			m_MsgBody = new CDeviceConfigurationAckBody();
			Header.ServiceType = Body.ServiceType;

			// Taking the connection header from the request lets the ack answer that specific
			// request on its connection.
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
			// Passes 0 instead of the given size, so the result is whatever the base computes from
			// 0.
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
		public CDeviceConfigurationAckBody Body
		{
			get
			{ 
				return (CDeviceConfigurationAckBody)this.m_MsgBody; 
			}
			set
			{ 
				this.m_MsgBody = value; 
			}
		}

		/// <summary>
		/// The only named status value is E_NO_ERROR, 0x00.
		/// </summary>
		public enum StatusCode 
		{
			E_NO_ERROR			= 0x00,
		}
	}
}
