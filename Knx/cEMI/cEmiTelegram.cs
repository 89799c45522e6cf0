/*
 * A cEMI telegram is held as one byte array, and its fields are read and written in place. Byte 0
 * is the message code and byte 1 the additional-info length, and every later field sits at a fixed
 * offset plus that length. Nested control-field classes wrap copies of single bytes with bit
 * accessors, so any edits must be written back through Ctrl1 or Ctrl2. Additional info is inserted
 * by shifting the buffer. Conversions load the array from raw cEMI or EMI2 bytes and build EMI2
 * frames from it, and two comparisons order telegrams either by the whole buffer or by payload
 * only.
 */
using System;
using Knx.EibnetIp.Types;

namespace Knx.cEMI
{
	#region cEMI telegram and helper classes
	public class cEmiTelegram: System.IComparable
	{
		// some constants
		public class Timeouts
		{
			public static readonly int REQUEST_TO_CONFIRM = 1; // in s
		}

		// some declarations
		public enum eFrameType { ExtendedFrame, StandardFrame } 

		public enum cEmiService
		{
			LBusmonInd= 0x2B , 
			LRawInd= 0x2D , 
			LRawReq= 0x10 , 
			LRawCon= 0x2F ,
			LDataReq= 0x11 , 
			LDataCon= 0x2E , 
			LDataInd= 0x29 ,
			LPoll_DataReq= 0x13, 
			LPoll_DataCon= 0x25 , 
			MPropReadReq= 0xFC , 
			MPropReadCon= 0xFB ,
			MPropWriteReq= 0xF6 , 
			MPropWriteCon= 0xF5 ,
			MPropInfoInd= 0xF7 ,
			MResetReq= 0xF1 , 
			MResetInd= 0xF0 ,
			PcSetValueReq= 0xA6, 
			PcGetValueReq= 0xAC , 
			PcGetValueConf= 0xAB ,
			LSysBroadcastReq= 0x4C , 
			LSysBroadcastCon= 0x15 ,
			TDataReq= 0x41 , 
			TDataInd= 0x89 , 
			TDataCon= 0x8E
		}

		// some classes
		public class CControlField1 
		{ 
			public enum eFrameType { Extended=0, Standard=1 } ;
			public enum ePriority { System=0, Urgent=2, Normal=1, Low=3 };

			// constructors
			public CControlField1() { m_byData = 0; }
			public CControlField1( byte byData) { m_byData = byData; }

			// public properties
			public byte Data { get { return m_byData; } set { m_byData = value; } }
			/// <summary>
			/// Bit 7 set means Standard and clear means Extended; the setter clears the bit first,
			/// so assigning Extended resets it.
			/// </summary>
			public eFrameType FrameType 
			{ 
				get { return (eFrameType)(Convert.ToInt32( m_byData >> 7)) ; } 
				set 
				{ 
					m_byData &= 0x7F ;
						if ( value == eFrameType.Standard )
						m_byData |= 0x80 ;
				} 
			}
			/// <summary>
			/// The logic is inverted: the getter returns true when bit 5 is clear, and the setter
			/// sets bit 5 only for false, so RepeatFlag = true leaves the bit at 0.
			/// </summary>
			public bool RepeatFlag 
			{ 
				get { return Convert.ToBoolean( (( m_byData & 0x20) >> 5) == 0 ); } 
				set 
				{ 
					m_byData &= 0xDF ;
						if ( value == false )
						m_byData |= 0x20 ;
				} 
			}
			public bool SystemBroadcastFlag
			{ 
				get { return Convert.ToBoolean( (m_byData & 0x10) >> 4 ); } 
				set 
				{ 
					m_byData &= 0xEF ;
					if ( value == true )
						m_byData |= 0x10 ;
				} 
			}
			/// <summary>
			/// Bits 2-3 hold the priority, e.g. Urgent (2) is stored as 2 &lt;&lt; 2 = 0x08 after
			/// masking with 0xF3, and reading 0x08 gives (0x08 &amp; 0xC) &gt;&gt; 2 = 2.
			/// </summary>
			public ePriority Priority
			{ 
				get { return (ePriority)(Convert.ToInt32( (m_byData & 0xC) >> 2)); }
				set 
				{ 
					m_byData &= 0xF3 ;
					m_byData |= Convert.ToByte( (int)value << 2 ) ;
				} 
			}
			/// <summary>
			/// This is bit 1, which GetEmi2Frame clears when it builds an EMI2 frame.
			/// </summary>
			public bool AcknowledgeFlag
			{ 
				get { return Convert.ToBoolean( ( m_byData & 2 ) >> 1 ) ; } 
				set 
				{ 
					m_byData &= 0xFD ;
					if ( value == true )
						m_byData |= 0x2 ;
				} 
			}
			public bool ConfirmFlag
			{
				get { return Convert.ToBoolean( m_byData & 1 ) ; } 
				set 
				{ 
					m_byData &= 0xFE ;
					if ( value == true )
						m_byData |= 0x1 ;
				} 
			}
			// protected members
			protected byte m_byData;
		}

		/// <summary>
		/// In the second control byte, bit 7 selects individual or group addressing and bits 4-6
		/// hold the hop count; both setters leave bits 0-3 untouched.
		/// </summary>
		public class CControlField2 
		{ 
			public enum eAddressType { Individual=0, Group=1 };
			// constructors
			public CControlField2() { m_byData = 0; }
			public CControlField2( byte byData) { m_byData = byData; } 
			// public properties
			public byte Data { get { return m_byData; } set { m_byData = value; } }
			public eAddressType AddressType 
			{ 
				get { return (eAddressType)Convert.ToInt32( m_byData >> 7 ); }
				set 
				{ 
					m_byData &= 0x7F ;
					if ( value == eAddressType.Group )
						m_byData |= 0x80 ;
				} 
			}
			/// <summary>
			/// The valid range is 0-7: values 8-15 spill into bit 7 and change AddressType, and 16
			/// or more makes Convert.ToByte throw OverflowException.
			/// </summary>
			public int HopCount
			{ 
				get { return Convert.ToInt32( (m_byData & 0x70) >> 4 ); } 
				set 
				{ 
					m_byData &= 0x8F ; 
					m_byData |= Convert.ToByte( value << 4 );
				}
			}
			// protected members
			protected byte m_byData;
		}

		public enum MgmtErrorCodeSet { UnspecificError = 0 , OutOfRange = 1 , OutOfMaxRange = 2 , OutOfMinRange = 3 , MemoryError = 4 , ReadOnly = 5 , IllegalCommand = 6 , VoidDp = 7 , TypeConflict = 8 , PropIndexRangeError = 9 }

		// protected members
		protected byte[] m_Data;

		public cEmiTelegram() {}
		public cEmiTelegram( int Size ) { Initialize( Size ); }
		/// <summary>
		/// Both copy constructors clone the source array, so later changes to the passed array or
		/// telegram do not reach this one; a null argument leaves m_Data null.
		/// </summary>
		public cEmiTelegram( byte[] data ) { m_Data = data == null ? null : (byte[])data.Clone() ; }
		public cEmiTelegram( cEmiTelegram other ) { var data = other == null ? null : other.m_Data; m_Data = data == null ? null : (byte[])data.Clone(); }
		
		/// <summary>
		/// Replaces the buffer with a zero-filled one of Size bytes, discarding the earlier
		/// content.
		/// </summary>
		public void Initialize( int Size ) { m_Data = new byte[Size]; }

		// properties
		public byte MC 
		{ 
			get { return Data[0]; } 
			set { m_Data[0] = value; } 
		}

		public cEmiService Service 
		{ 
			get { return (cEmiService)Data[0]; } 
			set { m_Data[0] = (byte)value; } 
		}

		public byte AddIL 
		{ 
			get { return m_Data[1]; } 
			set { m_Data[1] = value; } 
		}

		/// <summary>
		/// Inserts a 3-byte entry (type, length 1, value) at the front of the additional-info
		/// block, and existing entries move behind it. For example, a 10-byte telegram with AddIL 0
		/// becomes 13 bytes with AddIL 3, and bytes 2-4 become id, 1, data.
		/// </summary>
		public void AddByteToAdditionalInfo( AdditionalInformation.ID id, byte data ) 
		{ 
			EnlargeAddILBuffer(3); // 3 = (1+1+1) -> (type id + data lenght + data with 1 byte)
			m_Data[2] = (byte)id; // type
			m_Data[3] = 1; // length
			m_Data[4] = data; // value
		}

		/// <summary>
		/// Works like the byte variant but stores a 4-byte entry with the value high byte first:
		/// 0x1234 puts 0x12 in byte 4 and 0x34 in byte 5.
		/// </summary>
		public void AddWordToAdditionalInfo( AdditionalInformation.ID id, UInt16 data ) 
		{ 
			EnlargeAddILBuffer(4); // 4 = (1+1+2) -> (type id + data lenght + data with 2 byte)
			m_Data[2] = (byte)id; // type
			m_Data[3] = 2; // length
			m_Data[4] = (byte)(data >> 8); // data high byte
			m_Data[5] = (byte)(data & 0xFF); // data low byte
		}

		/// <summary>
		/// Inserts count zero bytes right after the AddIL byte and adds count to AddIL, so every
		/// field addressed as offset + AddIL still finds its data; the byte cast wraps if the sum
		/// passes 255.
		/// </summary>
		private void EnlargeAddILBuffer( byte count ) 
		{ 
			byte[] tmp = new byte[m_Data.Length+count];
			tmp[0] = m_Data[0]; 
			tmp[1] = (byte)(m_Data[1]+count); // adapt number of additional infos bytes count 
			// Old bytes from index 2 on land count places later, e.g. with count 3 the old control
			// field 1 at index 2 moves to index 5.
			for (int i=2; i<m_Data.Length; i++) // copy data from old buffer
			{ 
				tmp[i+count] = m_Data[i];
			}
			m_Data = tmp; // assign new buffer to cEmiTelegram
		}

		#region special ft12 request stuff
		/// <summary>
		/// Holds a big-endian 16-bit value in bytes 1 and 2, so 0x0102 stores 0x01 at index 1 and
		/// 0x02 at index 2. These offsets ignore AddIL, and byte 1 is the same byte AddIL reads.
		/// </summary>
		public UInt16 IOT
		{ 
			get 
			{ 
				UInt16 Result = Convert.ToUInt16( Convert.ToUInt16(m_Data[1])*256 + Convert.ToUInt16( m_Data[2] ) ) ; 
				return Result;
			} 
			set 
			{ 
				m_Data[1] = Convert.ToByte( value / 256 ) ;
				m_Data[2] = Convert.ToByte( value % 256 ) ;;
			} 
		}
		public byte IOTH { get { return m_Data[1]; } set { m_Data[1] = value; } }
		public byte IOTL { get { return m_Data[2]; } set { m_Data[2] = value; } }

		// For FT=12 BusAccess.ServerRequest
		public byte OI { get { return m_Data[3]; } set { m_Data[3] = value; } }
		public byte PID { get { return m_Data[4]; } set { m_Data[4] = value; } }
		/// <summary>
		/// Uses the upper nibble of byte 5, and the setter keeps the lower nibble, which belongs to
		/// SIx. Values above 15 make Convert.ToByte throw, because value &lt;&lt; 4 then exceeds
		/// 255.
		/// </summary>
		public byte NoE 
		{ 
			get { return Convert.ToByte( m_Data[5] / 16 ) ; } 
			set { m_Data[5] &= 0xF ; m_Data[5] |= Convert.ToByte( value << 4 ) ; }
		} 

		/// <summary>
		/// Reads byte 7, which is also the first byte that PropertyData returns.
		/// </summary>
		public MgmtErrorCodeSet ErrorCode
		{ 
			get { return (MgmtErrorCodeSet)m_Data[7]; } 
		}
		
		/// <summary>
		/// Holds a 12-bit value: the lower nibble of byte 5 is the high part and byte 6 the low
		/// part. Setting 0x123 stores 0x23 in byte 6 and 1 in the nibble; the high part is capped
		/// at 0xF, so setting 0x1234 reads back as 0xF34.
		/// </summary>
		public UInt16 SIx
		{ 
			get 
			{ 
				UInt16 Result = Convert.ToUInt16( Convert.ToUInt16(m_Data[6]) + Convert.ToUInt16( m_Data[5] & 0xF ) * 256 ) ;
				return Result;
			} 
			set 
			{ 
				m_Data[6] = Convert.ToByte( value % 256 ) ;
				m_Data[5] &= 0xF0 ;
				m_Data[5] |= Convert.ToByte(  Math.Min( value / 256, 0xF ) ) ;
			} 
		}

		// For FT=12 BusAccess.ServerAck
		public byte[] PropertyData
		{ 
			// Returns a new copy of bytes 7 to the end. A 7-byte telegram gives an empty array,
			// and a shorter one makes the size negative and throws.
			get 
			{ 
				byte[] data = new byte[ m_Data.Length - 7 ];
				for ( int i=7;i<m_Data.Length;i++ )
					data[i-7] = m_Data[i];
				return data ; 
			} 
			// Copies Length - 7 bytes from value into place. value must hold at least that many
			// bytes, extra bytes are ignored, and the telegram size stays the same.
			set 
			{ 
				for ( int i=7;i<m_Data.Length;i++ )
					m_Data[i] = value[i-7]; 
			} 
		}
		#endregion

		/// <summary>
		/// Returns a copy wrapped in a new CControlField1, so changing its flags has no effect
		/// until the object is assigned back through this setter, e.g. var c = t.Ctrl1;
		/// c.ConfirmFlag = true; t.Ctrl1 = c.
		/// </summary>
		public CControlField1 Ctrl1
		{ 
			get { return new CControlField1( m_Data[2 + AddIL] ); } 
			set { m_Data[2 + AddIL] = value.Data; } 
		}
		public CControlField2 Ctrl2 
		{ 
			get { return new CControlField2( m_Data[3 + AddIL] ); } 
			set { m_Data[3 + AddIL] = value.Data; } 
		}
	
		// source address as UInt16 part
		public byte SAH { get { return m_Data[4 + AddIL]; } set { m_Data[4 + AddIL] = value; } }
		public byte SAL { get { return m_Data[5 + AddIL]; } set { m_Data[5 + AddIL] = value; } }
		/// <summary>
		/// Splits the address big-endian across SAH and SAL, e.g. 0x1105 gives SAH 0x11 and SAL
		/// 0x05; DA works the same way over DAH and DAL.
		/// </summary>
		public UInt16 SA
		{ 
			get 
			{ 
				UInt16 Result = Convert.ToUInt16( Convert.ToUInt16(SAH)*256 + Convert.ToUInt16( SAL ) ) ;
				return Result;
			} 
			set 
			{ 
				SAH = Convert.ToByte( value / 256 ) ;
				SAL = Convert.ToByte( value % 256 ) ;;
			} 
		}
		public IndivAddr SourceAddress
		{
			get { return new IndivAddr(SA); }
			set { SA = value.Address; }
		}

		// dest address as UInt16 part
		public byte DAH { get { return m_Data[6 + AddIL]; } set { m_Data[6 + AddIL] = value; } }
		public byte DAL { get { return m_Data[7 + AddIL]; } set { m_Data[7 + AddIL] = value; } }
		public UInt16 DA
		{ 
			get 
			{ 
				UInt16 Result = Convert.ToUInt16( Convert.ToUInt16(DAH)*256 + Convert.ToUInt16( DAL ) ) ;
				return Result;
			} 
			set 
			{ 
				DAH = Convert.ToByte( value / 256 ) ;
				DAL = Convert.ToByte( value % 256 ) ;;
			} 
		}
		public IndivAddr DestinationAddress
		{
			get { return new IndivAddr(DA); }
			set { DA = value.Address; }
		}

		// length of lpdu
		public byte L { get { return m_Data[8 + AddIL]; } set { m_Data[8 + AddIL] = value; } }

		/// <summary>
		/// Compares payloads only, skipping headers and additional info, so telegrams that differ
		/// only in message code or addressing bytes can still compare as 0.
		/// </summary>
		public int CompareDataTo( cEmiTelegram other )
		{
			// check wether both can be compared, i.e. correspoding
			// mc call services
			bool CanBeCompared = false;

			// test wether this instance has ind or con and other has con

			switch ( Service )
			{
				// Services form two groups: link-layer and busmon services compare only with each
				// other, and MPropReadReq and MPropWriteCon only with each other. Any other
				// pairing, or a service outside both groups, returns -1.
				case cEmiService.LDataInd :
				case cEmiService.LDataCon :
				case cEmiService.LDataReq :
				case cEmiService.LBusmonInd :
					switch ( other.Service )
					{
						case cEmiService.LDataInd :
						case cEmiService.LDataCon :
						case cEmiService.LDataReq :
						case cEmiService.LBusmonInd :
							CanBeCompared = true;
							break;
					}
					break;
				case cEmiService.MPropReadReq :
				case cEmiService.MPropWriteCon :
					switch ( other.Service )
					{
						case cEmiService.MPropWriteCon :
						case cEmiService.MPropReadReq :
							CanBeCompared = true;
							break;
					}
					break;
			}

			// Link-layer frames are compared from byte 11 + AddIL and property frames from byte 7.
			// Lengths without additional info are compared first, then bytes pairwise from the
			// start offset, with the other index shifted by the difference of the two offsets. For
			// example, with 15 bytes and AddIL 0 against 18 bytes and AddIL 3, this[11..14] is
			// compared with other[14..17].
			if ( CanBeCompared )
			{
				// determine the starting point
				int FromData = 0;
				int FromOther = 0;
				// the following is reverse engineered from ETS3 / EIBD
				switch ( Service )
				{
					case cEmiService.LDataInd :
					case cEmiService.LDataCon :
					case cEmiService.LDataReq :
					case cEmiService.LBusmonInd :
						FromData = 11 + AddIL;
						FromOther = 11 + other.AddIL;
						break;
					case cEmiService.MPropReadReq :
					case cEmiService.MPropWriteCon :
						FromData = 7;
						FromOther = 7;
						break;
					// not listed: MReset and prop info ind
					default :
						return -1;
				}

				// test wether lengths and contents match

				// length
				if ( ( Data.Length - AddIL ) < ( other.Data.Length - other.AddIL ) )
					return -1;
				else if ( ( Data.Length - AddIL ) > ( other.Data.Length - other.AddIL ) )
					return 1;

				// contents
				for ( int i = FromData ; i < Data.Length ; i++ )
					if ( Data[i] < other.Data[i + (FromOther - FromData)] )
						return -1;
					else if ( Data[i] > other.Data[i + (FromOther - FromData)] )
						return 1;

				// so management frames are same as long as they are equivalent in content
				return 0;
			}
			else
				return -1;
		}

		/// <summary>
		/// Returns a telegram that shares no array with this one, because the constructor clones
		/// the array once more.
		/// </summary>
		public object Clone()
		{
			return new cEmiTelegram( ( byte[] ) m_Data.Clone() );
		}

		#region Coversions
		#region cEmiFrame conversions
		/// <summary>
		/// Allocates nLen bytes and copies the first nLen bytes of cemiData; Copy throws
		/// ArgumentException if cemiData is shorter.
		/// </summary>
		public void InitializeFromcEmiFrame( UInt16 nLen, byte[] cemiData )
		{
			Initialize( nLen );
			Copy( cemiData, 0, m_Data, 0, nLen );
		}
		#endregion

		#region EMI 2 conversions
		/// <summary>
		/// Builds a cEMI frame with no additional info from an EMI2 frame, without reading EMI2
		/// byte 0. Control field 1 becomes 0xA0 (standard frame, repeat bit set) plus bits 1-4 of
		/// EMI2 byte 2, which carry the ack, priority and system broadcast bits.
		/// </summary>
		public void InitializeFromEmi2Frame( byte[] emi2Data)
		{
			// One byte more than the EMI2 frame: EMI2 byte 7 splits into control field 2 and the length.
			Initialize( emi2Data.Length + 1 );

			// EMI 2 is Data.Service oriented
			this.Service = (cEmiTelegram.cEmiService)emi2Data[1];

			// eleminate additional info 
			AddIL = 0;

			// also go in EMI frame device mode
			this[2] = Convert.ToByte(0xA0 | (emi2Data[2] & 0x1E)); 
			// The upper nibble of EMI2 byte 7 becomes control field 2 (address type and hop
			// count), and its lower nibble becomes the length at index 8.
			this[3] = Convert.ToByte(emi2Data[7] & 0xF0);
			// source
			this[4] = emi2Data[3];
			this[5] = emi2Data[4]; 
			// destination
			this[6] = emi2Data[5];
			this[7] = emi2Data[6];

			// LDU length and data
			this[8] = Convert.ToByte(emi2Data[7] & 0xF);
			// Copies L + 1 bytes, the byte after the length plus L data bytes, e.g. a length
			// nibble of 2 copies EMI2 bytes 8-10 into indices 9-11.
			for (int i=0;i<this[8]+1;++i)
				this[9+i] = emi2Data[8+i];
		}

		public byte[] GetEmi2Frame()
		{
			byte[] emi2Data = null;

			// Valid M-Code?
			cEmiService eEmiService = (cEmiService) Convert.ToInt32( MC );
			// A message code outside cEmiService throws EnumOutOfRangeException here, before the
			// try block, so it is not wrapped.
			if ( !Enum.IsDefined( typeof( cEmiService ), eEmiService ) )
				throw new EnumOutOfRangeException( 
					"cEmiService does not include 0x" + Convert.ToString( (int)eEmiService, 16), 
					(int)eEmiService );


			// Every exception inside, including the unsupported-code exception from the default
			// case, is rethrown as a CEmiConversionException with message "Conversion error" and
			// the original as its inner exception.
			try
			{
				switch ( eEmiService )
				{
					case cEmiService.LDataReq :
					case cEmiService.LDataCon :
					case cEmiService.LDataInd :

						// EMI2 drops AddIL and the additional info and merges control field 2 with
						// the length, but adds a leading length byte. A cEMI frame of 10 + AddIL +
						// L bytes therefore gives 9 + L EMI2 bytes, and byte 0 holds 8 + L.
						emi2Data = new byte [ Length - (1 + AddIL) ];
						emi2Data[0] = Convert.ToByte( emi2Data.Length - 1 );
						emi2Data[1] = (byte)Service;
						// Clears bit 1 of control field 1 (AcknowledgeFlag) and passes the other
						// bits through.
						emi2Data[2] = Convert.ToByte(this[2 + AddIL] & 0xFD);
						emi2Data[3] = this[4 + AddIL];
						emi2Data[4] = this[5 + AddIL];
						emi2Data[5] = this[6 + AddIL];
						emi2Data[6] = this[7 + AddIL];
						// Takes the upper nibble from control field 2 (address type and hop count)
						// and the lower nibble from the length L.
						emi2Data[7] = Convert.ToByte((this[3 + AddIL]&0xF0) | (this[8+AddIL] & 0xF)) ;

						for (int i=0,iMax=(emi2Data[7]&0xF)+1;i<iMax;++i)
							emi2Data[8 + i] = this[9 + AddIL + i];
						break;
					case cEmiService.LBusmonInd:
						// NOTE: Busmon.Ind differs from L_data.Ind in Information Service third byte
						//	the busmon indication has here the tstamp instead of the repetition

						// Initialize EMI2 telegram
						emi2Data = new byte [ Length - (1 + AddIL) + 4 ];
						// Bytes 2-4 take a status byte and two timestamp bytes read from the
						// additional info; everything from control field 1 to the end is copied
						// from index 5 on.
						emi2Data[0] = Convert.ToByte( emi2Data.Length - 1 );
						emi2Data[1] = (byte)Service;
						// Convert additionalinfo busmon status info byte into emi2 3.EMI2-INFO byte
						byte statusByte = AdditionalInformation.GetBusmonStatusInfo(Data);
						emi2Data[2] = statusByte;
						// Convert additionalinfo tstamp into emi2 4-5.TIMESTAMP-msecs
						byte[] tstamp = AdditionalInformation.GetTimestampRelative(Data);
						// When there is no relative timestamp, bytes 3 and 4 are set to 0.
						if (tstamp != null)
						{
							emi2Data[3] = tstamp[0];
							emi2Data[4] = tstamp[1];
						}
						else
						{
							emi2Data[3] = 0;
							emi2Data[4] = 0;
						}
						// Copy the rest
						for (int i = 2 + AddIL, destIdx = 0; i < this.Length; ++i,++destIdx) 
							emi2Data[destIdx + 5] = this[i];
						break;
					default:
						throw new CEmiConversionException("cEMI msg code (0x" + Convert.ToString(MC, 16) + ") not supported");
				} 
			}
			catch (Exception ex)
			{
				throw new CEmiConversionException("Conversion error", ex);
			}

			return emi2Data;
		}
		#endregion

		#endregion

		#region content tests
		/// <summary>
		/// Reads and writes the raw array directly, with no AddIL offset.
		/// </summary>
		public byte this[int index]
		{
			get {return Data[index];}
			set{Data[index] = value;}
		}

		public byte[] Data 
		{ 
			get {return m_Data;}
			set{m_Data = value;}
		}
		public int Length { get { return m_Data.Length; } }
		/// <summary>
		/// Gives the index of control field 1, the first byte after the additional info.
		/// </summary>
		public int ServiceInformationStart { get { return 2 + AddIL; } }
		#endregion

		#region Utilities
		/// <summary>
		/// Truncates to nNewSize or pads with zero bytes, keeping the existing content up to the
		/// smaller of the two sizes.
		/// </summary>
		public void Resize( int nNewSize ) 
		{
			byte[] newcemi = new byte[nNewSize];
			if( newcemi == null )
				throw new System.OutOfMemoryException();

			int nCopyLen = m_Data.Length;
			if( nNewSize < nCopyLen )
				nCopyLen = nNewSize;

			Copy( m_Data, 0, newcemi, 0, nCopyLen );

			m_Data = newcemi;
		
		}

		/// <summary>
		/// Checks indices and count against both arrays, then copies four bytes at a time through
		/// int pointers and the remaining 0-3 bytes singly, e.g. count 7 is one 4-byte step plus
		/// three single bytes.
		/// </summary>
		public static unsafe void Copy( byte[] src, int srcIndex, byte[] dst, int dstIndex, int count)
		{
			if( src == null || srcIndex < 0 || dst == null || dstIndex < 0 || count < 0)
			{
				throw new System.ArgumentException();
			}

			//Looks like if the arguments are not messed up, we can copy:
			int srcLength = src.Length;
			int dstLength = dst.Length;

			if( ( (srcLength-srcIndex) < count ) || ( (dstLength-dstIndex) < count ))
			{
				throw new System.ArgumentException();
			}

			fixed (  byte*  srcPtr = src  )
			{
				fixed(  byte*  dstPtr = dst )
				{
					byte* sp = srcPtr + srcIndex;
					byte* dp = dstPtr + dstIndex;

					for(int i = 0;i < count / 4;i++)
					{
						*((int*)dp) = *((int*)sp);
						dp+=4;
						sp+=4;
					}

					for(int i = 0;i < count % 4;i++)
					{
						*dp = *sp;
						dp++;
						sp++;
					}
				}
			}
		}
		#endregion

		#region IComparable Members
		/// <summary>
		/// Orders telegrams by array length first, then by the first differing byte; an obj that is
		/// not a cEmiTelegram makes the cast throw.
		/// </summary>
		public int CompareTo(object obj)
		{
			cEmiTelegram other = (cEmiTelegram)obj;
			if (this.Data.Length > other.Data.Length)
				return 1;

			if (this.Data.Length < other.Data.Length)
				return -1;

			for (int i = 0; i < this.Data.Length; i++)
			{
				if (this.Data[i] > other.Data[i])
				{
					return 1;
				}

				if (this.Data[i] < other.Data[i])
				{
					return -1;
				}
			}

			return 0;
		}
		#endregion

	}
	#endregion
}
