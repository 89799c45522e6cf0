using EibDevice.Helper;
using System;

namespace EibDevice.DPT
{
	/// <summary>
	/// the Datapoint Type "2-Octet Float Value" consists of two octets
	/// - MEEEEMMM MMMMMMMM
	/// - M    =  Mantisse
	/// - E = Exponent
	/// - 1 = negative
	/// The value is calcualted by 0.01*M*2(E)
    ///
    /// The Valuetypes, which are only an specialization with min / max valuess...
	/// </summary>
	public class Dpt9_2ByteFloat : DptBase
    {
		/// <summary>
		/// Returns a the Main number value of this Dpt types (9)
		/// </summary>
        public override int DptMainNumber
        {
            get { return 9; }
        }
		/// <summary>
		/// Returns a the Sub number value of this Dpt types (0)
		/// </summary>
        public override int DptSubNumber
        {
            get { return 0;  }

        }
		/// <summary>
		/// Return Min value for this Dpt types (-273)
		/// </summary>
        public override object MinValue
        {
			get { return -273.0f; }
		}
		/// <summary>
		/// Return Max value for this Dpt types (670760)
		/// </summary>
		public override object MaxValue
        {
			get { return 670760.0f; }
		}
		/// <summary>
		/// No Values unit, Time, or something else possible for the return value...
		/// </summary>
		public override string Unit
        {
            get { return "" ; }
        }
		/// <summary>
		/// Return Name for this Dpt types (2byte_float)
		/// </summary>

		public override string ValueTypeName
        {
            get { return "2byte_float"; }
        }
		/// <summary>
		/// default is 1...
		/// </summary>
        public override int Resolution => 1;

		/// <summary>
		/// Return the data length of the Dpt (2)
		/// </summary>
		public override int DateLength
        {
            get
            {
                return 2;
            }

        }

		/// <summary>
		/// convert the raw Date to a reable type
		/// </summary>
		/// <param name="rawData">sourche</param>
		/// <param name="type">not used...</param>
		/// <returns>Date as float</returns>
        public override object FromRawData(EibData rawData, ValueType type = null)
        {
			float value;
			if (rawData.DataBytes == null)
			{
				throw new EibDptException("rawData.DataBytes == null,  type: " + ToString());
			}
			if (!TestBytesArray(rawData.DataBytes))
			{
				throw new EibDptException("DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + ")  type: " + ToString());
			}
            // Combines the two bytes with the first byte as the high byte. For example, 0x0C 0x1A
            // gives temp = 3098.
            int temp = rawData.DataBytes[0] * 256 + rawData.DataBytes[1];  // concatenate raw bits

            // Bits 11 to 14 are the exponent. For temp = 3098, (3098 >> 11) & 0x0F = 1.
            int Exponent = (temp >> 11) & 0x0F;  // after MLSB negative flag, 4 bits of exponent (i will call it direction from now on)
            // For temp = 3098, 3098 & 0x7FF = 1050.
            int mantissa = temp & 0x7FF;  // last 11 bits make up mantissa-part

            if (temp >> 15 == 1)  // if MSB is 1, number is negative
            {
                // With the sign bit set, the sign and the 11 mantissa bits form a 12-bit two's
                // complement value, so 2048 is subtracted. For example, raw mantissa 2047 becomes
                // -1.
                mantissa -= 2048;
            }
            // The mantissa is shifted by the exponent as an integer before scaling by 0.01. For
            // example, 1050 << 1 = 2100, and 2100 / 100 = 21.0.
            value = (mantissa << Exponent) / 100.0f;


            if (!TestMinMax(value))
			{
				throw new EibDptException("value is outside of the range:  raw(" + value + ")  type: " + ToString());
			}

			return value;
		}

		/// <summary>
		/// Convert from the readeble Data to the raw Date (EibData)
		/// </summary>
		/// <param name="data">source</param>
		/// <returns>raw Date</returns>
        public override EibData ToRawData(object data)
        {
			EibData raw = new EibData() { DataBytes = new Byte[2] };

			float fls;
			if (data is float) { fls = (float)data; }
			else { throw new EibDptException("data type is not float:  raw(" + data + ")  type: " + ToString()); }

            if (!TestMinMax(fls))
			{
				throw new EibDptException("data is not in MinMax:  raw(" + data + ")  type: " + ToString());
			}
            byte sign = (byte)(fls < 0.0f ? 1 : 0);
            byte direction = 0;
            // The value is scaled to hundredths, truncated toward zero and made positive, so
            // digits below 0.01 are dropped. The sign is carried separately.
            int exponent = Math.Abs((int)(fls * 100.0f));

            // Each halving raises the exponent by one and drops the lowest bit until the magnitude
            // fits 11 bits. For example, 21.0 gives 2100, which becomes 1050 with direction 1.
            while (exponent < -2048 || exponent > 2047)
            {
                direction++;
                exponent >>= 1;
            }

            // A negative value is stored as the 11-bit two's complement of its magnitude, using
            // XOR with 2047 and then adding one. This is the inverse of the subtraction of 2048 in
            // FromRawData.
            if (exponent == 0)
            {
                sign = 0;
            }
            if (sign > 0)
            {
                exponent ^= (2048 - 1);
                exponent++;
            }
            // The sign goes to bit 7, the exponent to bits 3 to 6, and the top three mantissa bits
            // to bits 0 to 2. For 21.0 this gives 0x08 | 0x04 = 0x0C, and the next byte is 0x1A.
            raw.DataBytes[0] = (byte)((sign << 7) | (direction << 3) | (exponent >> 8));
            raw.DataBytes[1] = (byte)(exponent & 0xff);

			return raw;
		}
	}
}
