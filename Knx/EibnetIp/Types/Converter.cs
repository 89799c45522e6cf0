/*
 * Converts EIBnet/IP frames between object form and the byte sequences sent on the wire. Each
 * frame part derives from CMandatoryConversionMethods and implements ToProtocolRep, which appends
 * its bytes to an ArrayList, Initialize, which reads its fields from the front of an ArrayList,
 * and GetSize, which reports its encoded length. CProtocolRep does the byte-level work: it writes
 * multi-byte integers most significant byte first and removes each byte as it reads it, so
 * successive Initialize calls on one list continue where the previous one stopped. CEibnetIpMsg
 * joins a header and a body, encoding the body first to fill the header's length field and, when
 * decoding, choosing header and body classes from the bytes it reads.
 */
using System;
using System.Collections;

namespace Knx.EibnetIp.Types
{
	/// <summary>
	/// This file contains various classes serving as abstract base classes in the ensuing derivation tree.
	/// They provide standard components and pseudo-interface methods for the various conversion tasks.
	/// </summary>
	#region Standard component for all conversion classes
	public abstract class CMandatoryConversionMethods
	{
		#region Protocol representation conversion methods.
		/// <summary>
		/// Appends this object's bytes to the end of Packet in wire order; the implementations here
		/// return CoreResultNoError and signal failures by exceptions.
		/// </summary>
		public abstract CoreResult ToProtocolRep    (ref ArrayList Packet);
		/// <summary>
		/// Reads this object's fields from the front of Packet; the CProtocolRep readers remove
		/// each byte they take, leaving the rest of the list for whatever is parsed next.
		/// </summary>
		public abstract CoreResult Initialize       (ref ArrayList Packet);
        /// <summary>
        /// Implementations here add their own encoded length to nDerivedTotalSize, so nested parts
        /// can accumulate a total; CLostMessageInfo returns its fixed 4 regardless of the argument.
        /// </summary>
        public abstract int        GetSize          (int nDerivedTotalSize);

        /// <summary>
        /// Serializes into a fresh list, then copies it into a byte array sized to exactly the
        /// bytes written.
        /// </summary>
        public byte[]              ToProtocolRep    ()
		{
			ArrayList Packet                            = new ArrayList();

			try
			{
                CoreResult eResult                      = this.ToProtocolRep ( ref Packet );

                // The exception for a non-success code is thrown inside the try, so the catch
                // below wraps it again: callers see "byte[] ToProtocolRep failed." with the result
                // code in the inner exception.
                if (eResult != CoreResult.CoreResultNoError)
                {
                    throw new ApplicationException("ToProtocolRep( ref Packet ) returned error code: " + eResult.ToString());
                }
            }
			catch ( Exception Ex )
			{
				throw new ApplicationException ( "byte[] ToProtocolRep failed." , Ex );
			}
			
			// Every element must be a boxed byte for this copy into a byte array to succeed; all
			// CProtocolRep writers and the header writer add byte values.
			byte[] Result                               = new byte [ Packet.Count ];
			Packet.CopyTo ( 0 , Result , 0 ,Packet.Count );
			Packet                                      = null;
			return Result;
		}


		/// <summary>
		/// Parses a received array by wrapping it in an ArrayList; the CoreResult returned by
		/// Initialize(ref Packet) is discarded, so only exceptions report failure.
		/// </summary>
		public void Initialize ( byte [] abyPacket )
		{
            ArrayList Packet = new ArrayList ();
            // AddRange boxes each byte, which is the element type GetByte casts back to.
            Packet.AddRange ( abyPacket );
            this.Initialize ( ref Packet );
            Packet = null;
		}
        #endregion


    }

	#endregion

	#region Specialization for protocol representation conversions
	/// <summary>
	/// Base class for the protocol representation conversion.
	/// All protocol based classes are being derived from this class to provide common conversion methods.
	/// </summary>
	public class CProtocolRep
	{
		/// <summary>
		/// Convert a signed integer value into the protocol representation. Conversion is not consistent for neg. values,
		/// as this method processes only the limited, protocol-conform range.
		/// </summary>
		/// <param name="AnyPacket">The package to be extended by the integer value representation.</param>
		/// <param name="nIntValue">Value to be converted.</param>
        /// <param name="nSize">The size of the value, representing the width, the value to be expanded in the protocol expression.</param>
        public static void Add ( ref ArrayList Packet , int nIntValue , int nSize )
		{
			// Negative values have no place in the unsigned encoding, so they are clamped to
			// Int32.MaxValue (0x7FFFFFFF); with nSize 2 a value of -1 therefore goes out as FF FF.
			if ( nIntValue < 0 )
				nIntValue                   = Int32.MaxValue;
			
			Add ( ref Packet , Convert.ToUInt32 ( nIntValue ) , nSize );
		}


		/// <summary>
		/// Convert an unsigned integer value into the protocol representation.
		/// </summary>
		/// <param name="AnyPacket">The package to be extended by the integer value representation.</param>
		/// <param name="dwValue">Value to be converted.</param>
        /// <param name="nSize">The size of the value, representing the width, the value to be expanded in the protocol expression.</param>
        public static void Add ( ref ArrayList Packet , uint dwValue , int nSize )
		{
            // Only the lowest nSize bytes are written, most significant first; -1 or any size
            // above 4 writes all four. Example: 0x00012345 with nSize 2 appends 0x23, 0x45, and
            // nSize 0 appends nothing.
            if ( nSize == -1 || nSize > 3 )
                Packet.Add ( Convert.ToByte ( ( dwValue & 0xFF000000 ) >> 24 ) );
			
			if ( nSize == -1 || nSize > 2 )
                Packet.Add ( Convert.ToByte ( ( dwValue & 0x00FF0000 ) >> 16 ) );
			
			if ( nSize == -1 || nSize > 1 )
                Packet.Add ( Convert.ToByte ( ( dwValue & 0x0000FF00 ) >>  8 ) );
			
			if ( nSize == -1 || nSize > 0 )
                Packet.Add ( Convert.ToByte ( dwValue & 0x000000FF ) );
		}


        /// <summary>
        /// Convert an unsigned integer value into the protocol representation.
        /// </summary>
        /// <param name="AnyPacket">The package to be extended by the integer value representation.</param>
        /// <param name="nIntValue">Value to be converted.</param>
        /// <param name="nSize">The size of the value, representing the width, the value to be expanded in the protocol expression.</param>
        public static void Add ( ref ArrayList Packet , ushort nIntValue , int nSize )
		{
            // Same big-endian scheme limited to two bytes: 0x1234 with nSize 2 appends 0x12, 0x34,
            // and with nSize 1 only 0x34.
            if ( nSize == -1 || nSize > 1 )
                Packet.Add ( Convert.ToByte ( ( nIntValue & 0xFF00 ) >> 8 ) );
			
			if ( nSize == -1 || nSize > 0 )
                Packet.Add ( Convert.ToByte ( ( nIntValue & 0xFF ) ) );
		}


		/// <summary>
		/// Add a size indicator to the protocol representation of a packet according to EIBnet/IP specifications.
		/// </summary>
        /// <param name="AnyPacket">The package to be extended by the integer value representation.</param>
        /// <param name="nSizeValue">The packet size value to be added to the 'real' packet.</param>
		public static void AddSize ( ref ArrayList Packet ,  int nSizeValue )
		{
			// Values below 252 fit into one length byte; larger ones are written as the escape
			// byte 0xFF followed by the value in two bytes, so 300 becomes FF 01 2C. GetSize reads
			// either form back.
			if ( nSizeValue < 252 )
                Packet.Add ( Convert.ToByte ( nSizeValue & 0xFF ) );
			else
			{
                Packet.Add ( (byte) 0xFF );
                // Goes through Add(int), so a size above 65535 keeps only its low 16 bits and a
                // size of 65536 is written as FF 00 00.
                Add ( ref Packet , nSizeValue , 2 );
			}
		}


		/// <summary>
		/// Take one byte back from the packet, thereby resizing it by one byte.
		/// </summary>
        /// <param name="AnyPacket">The package to take the data from.</param>
        /// <returns>The byte value.</returns>
		public static byte GetByte ( ref ArrayList Packet )
		{
			byte byResult               = 0;
			
			try
			{
                // Reads the front element and removes it, so the list behaves as a queue and each
                // call advances by one byte. An empty list or an element that is not a boxed byte
                // raises an exception that the catch turns into an ApplicationException.
                byResult                = (byte) Packet [ 0 ];
                Packet.RemoveAt(0);
			}
			
			catch ( Exception Ex )
			{
				throw new ApplicationException ( "GetByte conversion error" , Ex );
			}
			
			return byResult;
		}


		/// <summary>
		/// Take one int back from the packet, thereby resizing it by 1, 2 or 4 bytes.
		/// </summary>
        /// <param name="AnyPacket">The packet to take the data from.</param>
        /// <param name="nSize">The size of the value, representing the width, the value is expected to have by protocol expression.</param>
        /// <returns>The integer value.</returns>
        public static int GetInt ( ref ArrayList Packet , int nSize )
		{
			// A one- or two-byte read gives 0..65535 and always fits; only a four-byte read with
			// the top bit set exceeds Int32.MaxValue, and Convert.ToInt32 then throws
			// OverflowException, which is not wrapped here.
			uint dwResult               = 0;
			dwResult                    = GetUint ( ref Packet , nSize );
			
			// the protocol conversion is kind of specific because it can cope with the entire unsigned
			// range because of difficulties when using the Int32.MaxValue as a signalling value for unlimited 
			// session times. Mustn't return neg. values, because a neg. int-value will be interpreted unlimited
			// or infinite on session time setup requests.
			return Convert.ToInt32 ( dwResult );
		}


        /// <summary>
        /// Take one unsigned int back from the packet, thereby resizing it by 1, 2 or 4 bytes.
        /// </summary>
        /// <param name="AnyPacket">The packet to take the data from.</param>
        /// <param name="nSize">The size of the value, representing the width, the value is expected to have by protocol expression.</param>
        /// <returns>The unsigned integer value.</returns>
        public static uint GetUint(ref ArrayList Packet, int nSize)
		{
			// The first byte read takes the highest position for the requested width and bytes not
			// read stay zero. Example: 0x12, 0x34 with nSize 2 fill byHil and byLol and yield
			// 0x1234, which is 4660.
			byte byLol                  = 0;
			byte byHil                  = 0;
			byte byLoh                  = 0;
			byte byHih                  = 0;
			
			try
			{
				if ( nSize == -1 || nSize > 3 )
					byHih               = GetByte ( ref Packet );
					
				if ( nSize == -1 || nSize > 2 )
					byLoh               = GetByte ( ref Packet );
					
				if ( nSize == -1 || nSize > 1 )
					byHil               = GetByte ( ref Packet );
					
				if ( nSize == -1 || nSize > 0 )
					byLol               = GetByte ( ref Packet );
			}
			
			catch ( Exception Ex )
			{
				throw new ApplicationException ( "CProtocolRep::Get conversion error" , Ex );
			}
			
			return Convert.ToUInt32 ( byLol ) + 
                256 * Convert.ToUInt32 ( byHil ) + 
                65536 * Convert.ToUInt32 ( byLoh ) + 
                16777216 * Convert.ToUInt32 ( byHih );
		}


		/// <summary>
		/// Consumes bytes in the same order as GetUint but weights them the other way round, so for
		/// a four-byte read the first byte is least significant: 01 02 03 04 yields 0x04030201.
		/// </summary>
		public static uint GetUintLE(ref ArrayList Packet, int nSize)
		{
			byte byLol                  = 0;
			byte byHil                  = 0;
			byte byLoh                  = 0;
			byte byHih                  = 0;
			
			try
			{
				if ( nSize == -1 || nSize > 3 )
					byHih               = GetByte ( ref Packet );
					
				if ( nSize == -1 || nSize > 2 )
					byLoh               = GetByte ( ref Packet );
					
				if ( nSize == -1 || nSize > 1 )
					byHil               = GetByte ( ref Packet );
					
				if ( nSize == -1 || nSize > 0 )
					byLol               = GetByte ( ref Packet );
			}
			
			catch ( Exception Ex )
			{
				throw new ApplicationException ( "CProtocolRep::Get conversion error" , Ex );
			}
			
			return Convert.ToUInt32 ( byHih ) + 
				256 * Convert.ToUInt32 ( byLoh ) + 
				65536 * Convert.ToUInt32 ( byHil ) + 
				16777216 * Convert.ToUInt32 ( byLol );
		}

        /// <summary>
        /// Take one unsigned little endian encoded int16 back from the packet, thereby resizing it by one or two bytes.
        /// </summary>
        /// <param name="AnyPacket">The packet to take the data from.</param>
        /// <param name="nSize">The size of the value, representing the width, the value is expected to have by protocol expression.</param>
        /// <returns>The unsigned ushort value.</returns>
        public static ushort GetUshort(ref ArrayList Packet, int nSize)
		{
			// The first byte taken becomes the high byte, mirroring Add(ushort): 0x01, 0x02 gives
			// 258, and with nSize 1 the single byte is the low byte.
			byte byLow                  = 0;
			byte byHigh                 = 0;
			
			try
			{
				if ( nSize == -1 || nSize > 1 )
					byHigh              = GetByte ( ref Packet );
					
				if ( nSize == -1 || nSize > 0 )
					byLow               = GetByte ( ref Packet );
			}
			
			catch ( Exception Ex )
			{
				throw new ApplicationException ( "CProtocolRep::Get conversion error" , Ex );
			}
			
			return Convert.ToUInt16 ( Convert.ToUInt16 ( byLow ) + 256 * Convert.ToUInt16 ( byHigh ) );
		}
		
		/// <summary>
        /// Take one size indicator back from the packet, thereby resizing it by one or two bytes.
		/// </summary>
        /// <param name="AnyPacket">The packet to take the data from.</param>
        /// <returns>The size indicator value.</returns>
		public static int GetSize ( ref ArrayList Packet )
		{
			int nResult                 = 0;

			try
			{
				// A first byte below 0xFF is the size itself; 0xFF is the escape written by
				// AddSize and means the size follows in two bytes, high first. FF 01 2C decodes to
				// 300 and consumes three bytes.
				byte by                 = GetByte ( ref Packet );

				if ( by < 0xFF )
				{
					nResult             = Convert.ToInt32 ( by );
				}
				else
				{
					byte byHi           = GetByte ( ref Packet );
					byte byLo           = GetByte ( ref Packet );
					nResult             = Convert.ToInt32 ( byLo ) + 256 * Convert.ToInt32 ( byHi );
				}
			}

			catch ( Exception Ex )
			{
				throw new ApplicationException ( "GetSize: Conversion error" , Ex );
			}

			return nResult;
		}


        /// <summary>
        /// Append some trailing zeros to a packet. Some structures are defined to have a fixed sub 
        /// field length, but might contain less.  The rest is being filled with zeros.
        /// </summary>
        /// <param name="AnyPacket">The packet to be extended by the trailing zeros.</param>
        /// <param name="nSize">The size indicator to be produced.</param>
		public static void PatchZero ( ref ArrayList Packet , int nSize )
		{
			// Appends nSize zero bytes; a zero or negative nSize appends nothing.
			for (int nIndex=0 ; nIndex<nSize ; ++nIndex)
			{
                Packet.Add( (byte) 0x00);
			}
		}
	}

	#endregion


	#region Specializations for actual protocol types.
	#region Protocol Components 
        #region EibnetIp Message Headers

        /// <summary>
        /// Base header that writes and reads nothing; it holds the body size and header version a
        /// concrete header such as CEibnetIpMsgHeader10 works with, and it is the header a
        /// default-constructed CEibnetIpMsg starts with.
        /// </summary>
        public class CEibnetIpMsgHeader : CMandatoryConversionMethods
        {
            #region Mandatory part.
            /// <summary>
            /// Set by CEibnetIpMsg.ToProtocolRep from the pre-serialized body length just before
            /// the header is written.
            /// </summary>
            protected int m_nBodySize;
            protected EibnetIpMsgHeaderVersion m_eMsgHeaderVersion;

            public CEibnetIpMsgHeader()
            {
                this.m_eMsgHeaderVersion = EibnetIpMsgHeaderVersion.EibnetIpMsgHeaderUndefined;
                this.m_nBodySize = 0;
            }

            #region Mandatory Conversion methods
            public override CoreResult ToProtocolRep(ref ArrayList Packet)
            {
                return CoreResult.CoreResultNoError;
            }

            public override CoreResult Initialize(ref ArrayList Packet)
            {
                return CoreResult.CoreResultNoError;
            }

            /// <summary>
            /// Returns the argument unchanged, so a derived header adds its fixed length before
            /// calling this.
            /// </summary>
            public override int GetSize(int nDerivedTotalSize)
            {
                return nDerivedTotalSize;
            }
            #endregion
            #endregion

            #region Common operations based on mandatory part.
            public int BodySize
            {
                get
                {
                    return this.m_nBodySize;
                }

                set
                {
                    this.m_nBodySize = value;
                }
            }


            /// <summary>
            /// CEibnetIpMsg.Initialize tests this value to decide whether a body is parsed after
            /// the header.
            /// </summary>
            public EibnetIpMsgHeaderVersion MsgHeaderVersion
            {
                get
                {
                    return this.m_eMsgHeaderVersion;
                }

                set
                {
                    this.m_eMsgHeaderVersion = value;
                }
            }
            #endregion
        }
        #endregion


        #region EibnetIp Message Bodies

        /// <summary>
        /// Base body that encodes to zero bytes; the concrete body classes that CEibnetIpMsg
        /// creates derive from it.
        /// </summary>
        public class CEibnetIpMsgBody : CMandatoryConversionMethods
        {
            #region Mandatory part.
            protected SvcType m_eServiceType;

            public CEibnetIpMsgBody()
            {
                this.m_eServiceType = SvcType.ServiceTypeUndefined;
            }

            #region Mandatory Conversion methods
            public override CoreResult ToProtocolRep(ref ArrayList Packet)
            {
                return CoreResult.CoreResultNoError;
            }

            public override CoreResult Initialize(ref ArrayList Packet)
            {
                return CoreResult.CoreResultNoError;
            }

            public override int GetSize(int nDerivedTotalSize)
            {
                return nDerivedTotalSize;
            }
            #endregion
            #endregion

            #region Common operations based on mandatory part.
            /// <summary>
            /// CEibnetIpMsg.CreateHeader copies this into a new header, so the header's service
            /// type matches the body it was built for.
            /// </summary>
            public SvcType ServiceType
            {
                get
                {
                    return this.m_eServiceType;
                }

                set
                {
                    this.m_eServiceType = value;
                }
            }
            #endregion
        }
        #endregion


        #region EibnetIp Messages

        /// <summary>
        /// This class represents an EibnetIp Message.
        /// </summary>
        public class CEibnetIpMsg : CMandatoryConversionMethods
        {
            #region Mandatory part.
            /// <summary>
            /// Header and body are held separately; the header's length field is derived from the
            /// body at encode time, and decoding replaces both objects.
            /// </summary>
            protected CEibnetIpMsgHeader m_MsgHeader;
            protected CEibnetIpMsgBody m_MsgBody;

            /// <summary>
            /// The base header and body encode to an empty packet until real parts are attached or
            /// assigned.
            /// </summary>
            public CEibnetIpMsg()
            {
                this.m_MsgHeader = new CEibnetIpMsgHeader();
                this.m_MsgBody = new CEibnetIpMsgBody();
            }

            /// <summary>
            /// A failure in either step surfaces as ApplicationException with the CreateBody or
            /// CreateHeader error as the inner exception.
            /// </summary>
            public CEibnetIpMsg( EibnetIpMsgHeaderVersion EibnetIpVersion , SvcType ServiceType )
            {
                // first construct the body ...
                try
                {
                    // Must come first because CreateHeader reads m_MsgBody.ServiceType; this
                    // constructor does not call the default one, so m_MsgBody would still be null
                    // otherwise.
                    this.CreateBody(ServiceType);
                }
                catch (Exception Ex)
                {
                    throw new ApplicationException("CEibnetIpMsg: Constructor failed in CreateBody.", Ex);
                }

                // then construct the header ...
                try
                {
                    this.CreateHeader(EibnetIpVersion);
                }
                catch (Exception Ex)
                {
                    throw new ApplicationException("CEibnetIpMsg: Constructor failed in CreateHeader.", Ex);
                }
            }

            /// <summary>
            /// Header and body start null and are assigned by Initialize, which throws for an
            /// unsupported version or a service type without a body class.
            /// </summary>
            public CEibnetIpMsg(byte[] abyPacket)
            {
                this.Initialize(abyPacket);
            }


            #region Mandatory Conversion methods
            public override CoreResult ToProtocolRep(ref ArrayList Packet)
            {
                // pre-run the body only to determine the actual size of the body packet,
                // that is to be filled in the header afterwards.
                ArrayList PreRunBody = new ArrayList();
                this.m_MsgBody.ToProtocolRep(ref PreRunBody);
                // With a 14-byte body behind a CEibnetIpMsgHeader10, the header then writes a
                // total length of 6 + 14 = 20.
                this.m_MsgHeader.BodySize = PreRunBody.Count;
                
                this.m_MsgHeader.ToProtocolRep(ref Packet);
                
                for (int nIndex = 0; nIndex < PreRunBody.Count; ++nIndex)
                {
                    Packet.Add(PreRunBody[nIndex]);
                }

                // The return codes of header and body are not checked; success is reported unless
                // an exception propagates.
                return CoreResult.CoreResultNoError;
            }

            public override CoreResult Initialize(ref ArrayList Packet)
            {
                CoreResult eResult = CoreResult.CoreResultNoError;

                // Check for version type.

                // We find just the id of the header at byte[ 1 ] ...
                byte byEibnetIpVersion = Convert.ToByte(0x10);

                // The version byte is only peeked, not removed, because the header's own
                // Initialize must still consume all six header bytes from the start. A list with
                // fewer than two elements throws here before any header is created.
                if ((byte)Packet[1] == byEibnetIpVersion)
                {
                    this.m_MsgHeader = new CEibnetIpMsgHeader10();
                    
                    try
                    {
                        // Consumes the six header bytes, leaving the list positioned at the first
                        // body byte.
                        this.m_MsgHeader.Initialize(ref Packet);
                    }
                    catch (Exception Ex)
                    {
                        throw new ApplicationException("Error initializing header", Ex);
                    }
                }
                else
                {
                    throw new ApplicationException("Unsupported EibnetIp version in header: " + Packet[1].ToString());
                }


                // CEibnetIpMsgHeader10 sets this version in its constructor and Initialize leaves
                // it unchanged, so the test holds whenever the branch above succeeded.
                if (this.m_MsgHeader.MsgHeaderVersion == EibnetIpMsgHeaderVersion.EibnetIpMsgHeaderS06V10)
                {
                    // Now select the right body class.
                    CEibnetIpMsgHeader10 MsgHdr10 = (CEibnetIpMsgHeader10)this.m_MsgHeader;

                    // The body class follows the service type just read from the header. Service
                    // types without a case, such as ConnectionStateRequest or DescriptionRequest,
                    // which CreateBody can build, throw in the default branch.
                    switch (MsgHdr10.ServiceType)
                    {
                        case SvcType.ServiceTypeConnectRequest:
                            this.m_MsgBody = new CConnectRequestBody();
                            break;
                        case SvcType.ServiceTypeConnectResponse:
                            this.m_MsgBody = new CConnectResponseBody();
                            break;
                        case SvcType.ServiceTypeConnectionStateResponse:
                            this.m_MsgBody = new CConnectionStateResponseBody();
                            break;
                        case SvcType.ServiceTypeDescriptionResponse:
                            this.m_MsgBody = new CDescriptionResponseBody();
                            break;
                        case SvcType.ServiceTypeDisconnectRequest:
                            this.m_MsgBody = new CDisconnectRequestBody();
                            break;
                        case SvcType.ServiceTypeDisconnectResponse:
                            this.m_MsgBody = new CDisconnectResponseBody();
                            break;
                        case SvcType.ServiceTypeSearchRequest:
                            this.m_MsgBody = new CSearchRequestBody();
                            break;
                        case SvcType.ServiceTypeSearchResponse:
                            this.m_MsgBody = new CSearchResponseBody();
                            break;
                        case SvcType.ServiceTypeDeviceConfigurationRequest:
                            this.m_MsgBody = new CDeviceConfigurationRequestBody();
                            break;
                        case SvcType.ServiceTypeDeviceConfigurationAck:
                            this.m_MsgBody = new CDeviceConfigurationAckBody();
                            break;
                        case SvcType.ServiceTypeTunnelingRequest:
                            this.m_MsgBody = new CTunnelingRequestBody();
                            break;
                        case SvcType.ServiceTypeTunnelingAck:
                            this.m_MsgBody = new CTunnelingAckBody();
                            break;
                        case SvcType.ServiceTypeRoutingIndication:
                            this.m_MsgBody = new CRoutingIndicationBody();
                            break;
                        case SvcType.ServiceTypeRoutingLostMessage:
                            this.m_MsgBody = new CRoutingLostMessageBody();
                            break;
                        default:
                            throw new ApplicationException("Unknown service type: " + MsgHdr10.ServiceType.ToString());
                    }

                    try
                    {
                        if (null != this.m_MsgBody)
                        {
                            // The body reads from where the header stopped; its exceptions come
                            // back wrapped as "Error initializing body".
                            this.m_MsgBody.Initialize(ref Packet);
                        }
                    }
                    catch (Exception Ex)
                    {
                        throw new ApplicationException("Error initializing body", Ex);
                    }
                }

                return eResult;
            }

            public override int GetSize(int nDerivedTotalSize)
            {
                int nResult = nDerivedTotalSize;
                // Computed from each part's GetSize rather than by serializing; with the fresh
                // CEibnetIpMsgHeader10 this adds 6 plus whatever the body reports.
                nResult += this.m_MsgHeader.GetSize(0) + this.m_MsgBody.GetSize(0);
                return nResult;
            }
            #endregion


            #region Other conversion methods
            /// <summary>
            /// Replaces the header reference; no step aligns the header's service type with the
            /// current body.
            /// </summary>
            public void AttachHeader(ref CEibnetIpMsgHeader Header)
            {
                this.m_MsgHeader = Header;
            }

            /// <summary>
            /// Replaces the body; the header's BodySize is recomputed from it at the next
            /// ToProtocolRep.
            /// </summary>
            public void AttachBody(ref CEibnetIpMsgBody Body)
            {
                this.m_MsgBody = Body;
            }
            #endregion
            #endregion

            #region Common operations based on the mandatory part.
            /// <summary>
            /// Only EibnetIpMsgHeaderS06V10 is handled; any other version leaves m_MsgHeader as it
            /// was, which in the two-argument constructor means unassigned. The new header takes
            /// its service type from the already created body.
            /// </summary>
            protected void CreateHeader(EibnetIpMsgHeaderVersion EibnetIpVersion)
            {
                switch (EibnetIpVersion)
                {
                    case EibnetIpMsgHeaderVersion.EibnetIpMsgHeaderS06V10:
                        this.m_MsgHeader = new CEibnetIpMsgHeader10();
                        ((CEibnetIpMsgHeader10)this.m_MsgHeader).ServiceType = this.m_MsgBody.ServiceType;
                        break;

                    default:
                        break;
                }
            }

            /// <summary>
            /// Maps a service type to a new, empty body object for outgoing messages; unlisted
            /// types throw.
            /// </summary>
            protected void CreateBody(SvcType ServiceType)
            {
                switch (ServiceType)
                {
                    case SvcType.ServiceTypeConnectionStateRequest:
                        this.m_MsgBody = new CConnectionStateRequestBody();
                        break;

                    case SvcType.ServiceTypeConnectionStateResponse:
                        this.m_MsgBody = new CConnectionStateResponseBody();
                        break;

                    case SvcType.ServiceTypeConnectRequest:
                        this.m_MsgBody = new CConnectRequestBody();
                        break;

                    case SvcType.ServiceTypeConnectResponse:
                        this.m_MsgBody = new CConnectResponseBody();
                        break;

                    case SvcType.ServiceTypeDescriptionRequest:
                        this.m_MsgBody = new CDescriptionRequestBody();
                        break;

                    case SvcType.ServiceTypeDescriptionResponse:
                        this.m_MsgBody = new CDescriptionResponseBody();
                        break;

                    case SvcType.ServiceTypeDisconnectRequest:
                        this.m_MsgBody = new CDisconnectRequestBody();
                        break;

                    case SvcType.ServiceTypeDisconnectResponse:
                        this.m_MsgBody = new CDisconnectResponseBody();
                        break;

                    case SvcType.ServiceTypeSearchRequest:
                        this.m_MsgBody = new CSearchRequestBody();
                        break;

                    case SvcType.ServiceTypeSearchResponse:
                        this.m_MsgBody = new CSearchResponseBody();
                        break;

                    default:
                        // Separates a real enum member that has no body class here, for example
                        // ServiceTypeTunnelingRequest, from an integer outside the enum or
                        // ServiceTypeUndefined, so the message states which case occurred.
                        if (Enum.IsDefined(typeof(SvcType), ServiceType) && ServiceType != SvcType.ServiceTypeUndefined)
                        {
                            throw new ApplicationException("Service type not implemented: " + ServiceType.ToString());
                        }
                        else
                        {
                            throw new ApplicationException("Service type not defined: " + ServiceType.ToString());
                        }
                }
            }

            public CEibnetIpMsgHeader Header
            {
                get
                {
                    return this.m_MsgHeader;
                }
                set
                {
                    this.m_MsgHeader = value;
                }
            }

            public CEibnetIpMsgBody Body
            {
                get
                {
                    return this.m_MsgBody;
                }
                set
                {
                    this.m_MsgBody = value;
                }
            }
            #endregion
        }
        #endregion





        #region EibnetIp Message Header 1.0
        /// <summary>
        /// Version 1.0 header of six bytes: header length, protocol version 0x10, two-byte service
        /// type and two-byte total frame length, all big-endian.
        /// </summary>
        public class CEibnetIpMsgHeader10 : CEibnetIpMsgHeader
        {
            #region Mandatory part.
            /// <summary>
            /// GetSize adds this value, and the constructor derives both the header-length byte and
            /// the initial total length from that call.
            /// </summary>
            private const int m_ConstStructureLength = 6;
            protected byte m_byHeaderSize;
            protected byte m_byEibnetIpVersion;
            protected SvcType m_eServiceType;
            protected int m_nTotalLength;


            public CEibnetIpMsgHeader10()
            {

                this.m_eMsgHeaderVersion = EibnetIpMsgHeaderVersion.EibnetIpMsgHeaderS06V10;
                // GetSize(0) evaluates to 6 through the base class, so the header-length byte
                // starts at 6.
                this.m_byHeaderSize = Convert.ToByte(this.GetSize(0));
                this.m_byEibnetIpVersion = 0x10;
                this.m_eServiceType = SvcType.ServiceTypeUndefined;
                this.m_nTotalLength = this.GetSize(0);
            }


            #region Mandatory Conversion methods
            public override CoreResult ToProtocolRep(ref ArrayList Packet)
            {
                // The total is recomputed from the header-length byte and the BodySize set by
                // CEibnetIpMsg; Convert.ToUInt16 throws OverflowException when the sum exceeds
                // 65535 or BodySize is negative.
                m_nTotalLength = Convert.ToUInt16(Convert.ToUInt16(m_byHeaderSize) + Convert.ToUInt16(this.m_nBodySize));
                
                Packet.Add(m_byHeaderSize);
                Packet.Add(m_byEibnetIpVersion);
                // Written through Add(int) with width 2, so only the low 16 bits of the enum value
                // go out and a negative value is sent as FF FF.
                CProtocolRep.Add(ref Packet, (int)m_eServiceType , 2 );
                CProtocolRep.Add(ref Packet, m_nTotalLength, 2);

                return CoreResult.CoreResultNoError;
            }


            public override CoreResult Initialize(ref ArrayList Packet)
            {
                CoreResult eResult = CoreResult.CoreResultNoError;

                try
                {
                    // Fields are consumed in wire order, six bytes in total.
                    m_byHeaderSize = CProtocolRep.GetByte(ref Packet);
                    m_byEibnetIpVersion = CProtocolRep.GetByte(ref Packet);
                    
                    int nValue = CProtocolRep.GetInt( ref Packet , 2 );
                    // A two-byte value that is not a SvcType member raises EnumOutOfRangeException
                    // carrying the value, which the catch below wraps.
                    if ( !Enum.IsDefined(typeof(SvcType),nValue) || nValue == -1 )
                    {
                        throw new EnumOutOfRangeException("(SvcType)CEibnetIpMsgHeader10::m_eServiceType", nValue);
                    }
                    m_eServiceType = (SvcType)nValue;

                    m_nTotalLength = CProtocolRep.GetInt(ref Packet, 2);
                }

                catch (Exception Ex)
                {
                    throw new ApplicationException("CEibnetIpMsgHeader10: Could not initialize data structure", Ex);
                }

                return eResult;
            }

            public override int GetSize(int nDerivedTotalSize)
            {
                int nSize = 0;

                // Adds the fixed 6 bytes; the base implementation returns the sum unchanged.
                nSize = base.GetSize(nDerivedTotalSize + m_ConstStructureLength);
                return nSize;
            }
            #endregion
            #endregion

            #region Common operations based on mandatory part.
            /// <summary>
            /// Written verbatim as the first byte and added into the total length by ToProtocolRep.
            /// </summary>
            public byte HeaderSize
            {
                get
                {
                    return m_byHeaderSize;
                }
                set
                {
                    m_byHeaderSize = value;
                }
            }

            /// <summary>
            /// Written as the second header byte, the position CEibnetIpMsg.Initialize peeks at to
            /// choose the header class.
            /// </summary>
            public byte EibnetIpVersion
            {
                get
                {
                    return m_byEibnetIpVersion;
                }
                set
                {
                    m_byEibnetIpVersion = value;
                }
            }

            /// <summary>
            /// Set by CEibnetIpMsg.CreateHeader on outgoing frames; on incoming frames the value
            /// read here selects the body class.
            /// </summary>
            public SvcType ServiceType
            {
                get
                {
                    return m_eServiceType;
                }
                set
                {
                    m_eServiceType = value;
                }
            }

            /// <summary>
            /// Setting this has no effect on encoding, because ToProtocolRep overwrites it from
            /// HeaderSize and BodySize.
            /// </summary>
            public int TotalLength
            {
                get
                {
                    return m_nTotalLength;
                }
                set
                {
                    m_nTotalLength = value;
                }
            }
            #endregion
        }
        #endregion
        #endregion
        #endregion


        #region EibnetIp body components
        #region Lost Message Info
        /// <summary>
        /// Four-byte structure: its own length byte, a device-state byte and a two-byte count of
        /// lost messages, big-endian.
        /// </summary>
        public class CLostMessageInfo : CMandatoryConversionMethods
        {
            #region Mandatory part.
            private const int m_ConstStructureLength = 4;
            protected byte m_byStructureLength;
            protected byte m_byDeviceState;
            protected int m_nNumberOfLostMessages;

            public CLostMessageInfo()
            {
                // Only the length byte is set; device state and count start at zero.
                this.m_byStructureLength = m_ConstStructureLength;
            }

            #region Mandatory Conversion methods
            public override CoreResult ToProtocolRep(ref ArrayList Packet)
            {
                CoreResult eResult = CoreResult.CoreResultNoError;
                
                // The stored length byte is written as held, not recomputed from the fields.
                Packet.Add(m_byStructureLength);
                Packet.Add(m_byDeviceState);
                // Counts above 65535 keep only their low 16 bits, and negative counts become FF
                // FF.
                CProtocolRep.Add(ref Packet, m_nNumberOfLostMessages, 2);

                return eResult;
            }

            /// <summary>
            /// Without a try block a short packet raises GetByte's ApplicationException directly.
            /// Exactly four bytes are consumed whatever the length byte says.
            /// </summary>
            public override CoreResult Initialize(ref ArrayList Packet)
            {
                CoreResult eResult = CoreResult.CoreResultNoError;

                m_byStructureLength = CProtocolRep.GetByte(ref Packet);
                m_byDeviceState = CProtocolRep.GetByte(ref Packet);
                m_nNumberOfLostMessages = CProtocolRep.GetInt(ref Packet, 2);

                return eResult;
            }

            public override int GetSize(int nDerivedTotalSize)
            {
                int nSize = 0;
                // Always 4; nDerivedTotalSize is not added here.
                nSize = m_ConstStructureLength;
                return nSize;
            }
            #endregion
            #endregion

            #region Common operations based on mandatory part.
            /// <summary>
            /// Written verbatim as the first byte on encode and overwritten by Initialize.
            /// </summary>
            public byte StructureLength
            {
                get
                {
                    return m_byStructureLength;
                }
                set
                {
                    m_byStructureLength = value;
                }
            }

            public byte DeviceState
            {
                get
                {
                    return m_byDeviceState;
                }
                set
                {
                    m_byDeviceState = value;
                }
            }

            public int LostMessageCount
            {
                get
                {
                    return m_nNumberOfLostMessages;
                }
                set
                {
                    m_nNumberOfLostMessages = value;
                }
            }
            #endregion
        }
        #endregion
        #endregion




        #region EIBnet/IP structures
        #region Hpai

        /// <summary>
        /// This class represents the EIBnetIpHpai structure.
        /// </summary>
        public class CHpai : CMandatoryConversionMethods
        {
            #region Mandatory part.
            /// <summary>
            /// Encoded size while the length fits into one byte: one length byte plus one
            /// host-protocol byte.
            /// </summary>
            private const int m_ConstStructureLength = 2;
            protected int m_nStructureLength;
            protected HostProtocol m_eHostProtocolCode;

            public CHpai()
            {
                this.m_nStructureLength = 2;
                this.m_eHostProtocolCode = HostProtocol.HostProtocolUndefined;
            }


            #region Mandatory Conversion methods
            public override CoreResult ToProtocolRep(ref ArrayList Packet)
            {
                CoreResult eResult = CoreResult.CoreResultNoError;

                // The length goes through AddSize, so values of 252 and above take the three-byte
                // FF form; the host-protocol code follows as one byte holding only its low 8 bits.
                CProtocolRep.AddSize(ref Packet, m_nStructureLength);
                CProtocolRep.Add(ref Packet, (int)m_eHostProtocolCode, 1);
                return eResult;
            }


            public override CoreResult Initialize(ref ArrayList Packet)
            {
                CoreResult eResult = CoreResult.CoreResultNoError;
                // GetSize accepts both the one-byte and the FF-prefixed length form.
                m_nStructureLength = CProtocolRep.GetSize(ref Packet);

                // Add the security issues ourselves ...
                int nValue = CProtocolRep.GetInt(ref Packet, 1);
                // A byte that is not a HostProtocol member raises EnumOutOfRangeException with
                // that value.
                if (!Enum.IsDefined(typeof(HostProtocol), nValue) || nValue == -1)
                {
                    throw new EnumOutOfRangeException("(enum HostProtocol)CHpai::m_nHostProtocolCode", nValue);
                }
                m_eHostProtocolCode = (HostProtocol)nValue;
                return eResult;
            }

            public override int GetSize(int nDerivedTotalSize)
            {
                // Adds 2 for the short form, or 4 for the FF escape, two length bytes and the
                // protocol byte; the choice rests on nDerivedTotalSize, so GetSize(0) gives 2 and
                // GetSize(300) gives 304.
                int nSize = nDerivedTotalSize;

                // Specific to kind of this connection.
                if (nDerivedTotalSize <= 252)
                {
                    nSize += m_ConstStructureLength;
                }
                else
                {
                    nSize += 4;
                }

                return nSize;
            }
            #endregion
            #endregion

            #region Common operations based on mandatory part.
            /// <summary>
            /// Written through AddSize on encode, so a value of 252 or more changes the number of
            /// length bytes emitted.
            /// </summary>
            public int StructureLength
            {
                get
                {
                    return m_nStructureLength;
                }
                set
                {
                    m_nStructureLength = value;
                }
            }

            /// <summary>
            /// Any value can be set here, but Initialize only accepts bytes that are HostProtocol
            /// members.
            /// </summary>
            public HostProtocol HostProtocolCode
            {
                get
                {
                    return m_eHostProtocolCode;
                }
                set
                {
                    m_eHostProtocolCode = value;
                }
            }
            #endregion
        }

        #endregion

        #endregion
}
