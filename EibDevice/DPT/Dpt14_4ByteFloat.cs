using System;

using EibDevice.Helper;

namespace EibDevice.DPT
{
	/// <summary>
	/// class for decoding dtp14 = 4 byte float
	///	The Datapoint Type "4-Octet Float Value" consists of 4 octets, and corresponds to the
	///	IEEE 754 floating point standard of 1985. The numeric range depends on the value of the
	///	exponent. The 23 Bit fraction has the resolution H 2-23 . Zero values are exact.
	/// </summary>
	public class Dpt14_4ByteFloat : DptBase
    {
		/// <summary>
		/// Returns a the Main number value of this Dpt types (14)
		/// </summary>
        public override int DptMainNumber { get { return 14; } }
		/// <summary>
		/// Returns a the Sub number value of this Dpt types (0)
		/// </summary>
        public override int DptSubNumber { get { return 0;  } }
		/// <summary>
		/// Return Min value for this Dpt types (float.MinValue)
		/// </summary>
        public override object MinValue { get { return float.MinValue; } }
		/// <summary>
		/// Return Max value for this Dpt types (float.MaxValue)
		/// </summary>
        public override object MaxValue { get { return float.MaxValue; } }
		/// <summary>
		/// No Values unit, Time, or something else possible for the return value...
		/// </summary>
        public override string Unit { get { return ""; } }
		/// <summary>
		/// Return Name for this Dpt types (4byte_float)
		/// </summary>
        public override string ValueTypeName { get { return "4byte_float"; } }
		/// <summary>
		/// default is 1...
		/// </summary>
		public override int Resolution { get { return 1; } }

		/// <summary>
		/// Return the data length of the Dpt (4)
		/// </summary>
        public override int DateLength { get { return 4; } }

		/// <summary>
		/// convert the raw Date to a reable type
		/// </summary>
		/// <param name="rawData">sourche</param>
		/// <param name="type">not used...</param>
		/// <returns>Date as float</returns>
		public override object FromRawData(EibData rawData, ValueType type = null)
		{
			float value = 0.0f;
			// The null check must come before TestBytesArray, because that test reads the array
			// length and would fail on a null array without this descriptive error.
			if(rawData.DataBytes == null)
			{
				throw new EibDptException("rawData.DataBytes == null,  type: " + ToString());
			}
			if (!TestBytesArray(rawData.DataBytes))
			{
				throw new EibDptException("DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + ")  type: " + ToString());
			}
			// Bytes must be reversed for proper decoding; a copy is reversed, so the caller's
			// bytes keep their order
			byte[] bytes = (byte[])rawData.DataBytes.Clone();
			Array.Reverse(bytes);
			// Read float
			value = BitConverter.ToSingle(bytes, 0);
			// Any decoded float, including infinities or NaN from arbitrary bytes, is checked
			// against float.MinValue and float.MaxValue before it is returned.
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
			EibData raw = new EibData() { DataBytes = new Byte[4] };

			float fls;
			// Only a boxed float is accepted here. A double such as 21.5 or an int is rejected
			// rather than converted.
			if (data is float) { fls = (float)data; }
			else { throw new EibDptException("data type is not float:  raw(" + data + ")  type: " + ToString()); }

            if (!TestMinMax(fls))
			{
				throw new EibDptException("data is not in MinMax:  raw(" + data + ")  type: " + ToString());
			}
			// BitConverter returns the bytes in machine order, which is least significant byte
			// first on little-endian hosts. The reverse puts the most significant byte first,
			// mirroring the reversal in FromRawData.
			raw.DataBytes = BitConverter.GetBytes(fls);
			Array.Reverse(raw.DataBytes);

			return raw;
		}

	}
}
