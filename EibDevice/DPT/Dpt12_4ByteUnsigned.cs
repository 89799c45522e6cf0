/*
 * Converts between a 32-bit unsigned integer and its four-byte, most-significant-first bus form.
 * FromRawData checks the byte array, reverses a copy, reads it with BitConverter and range-checks
 * the result. ToRawData accepts only a boxed uint, range-checks it and writes the bytes high byte
 * first, so that FromRawData reads them back to the same number. Both directions report every
 * rejected input by throwing EibDptException.
 */
using EibDevice.Helper;
using System;

namespace EibDevice.DPT
{
    public class Dpt12_4ByteUnsigned : DptBase
    {
        public override int DptMainNumber
        {
            get
            {
                return 12;
            }
        }

        public override int DptSubNumber
        {
            get
            {
                return 0;
            }
        }

        public override object MinValue
        {
            get
            {
                return 0;
            }
        }

        public override object MaxValue
        {
            get
            {
                return Convert.ToUInt32(uint.MaxValue);
            }
        }

        public override string Unit
        {
            get
            {
                return "";
            }
        }

        public override string ValueTypeName
        {
            get
            {
                return "4byte_unsigned";
            }
        }

        public override int Resolution
        {
            get
            {
                return 1;
            }
        }

        /// <summary>
        /// Number of payload bytes this type occupies on the bus.
        /// </summary>
        public override int DateLength
        {
            get
            {
                return 4;
            }
        }

        public override object FromRawData(EibData rawData, ValueType type = null)
        {
            if (rawData.DataBytes == null)
                throw new EibDptException("rawData.DataBytes == null,  type: " + this);
            if (!TestBytesArray(rawData.DataBytes))
                throw new EibDptException(
                    "DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + ")  type: " + this);
            // Reverses a copy of the caller's array, so the big-endian bus bytes read correctly
            // with BitConverter on a little-endian machine; the caller's EibData keeps its
            // original byte order.
            byte[] bytes = (byte[])rawData.DataBytes.Clone();
            Array.Reverse(bytes);
            // Example: bus bytes 00 00 01 2C become 2C 01 00 00 after the reverse, which reads as
            // 300.
            uint num = BitConverter.ToUInt32(bytes, 0);
            if (!TestMinMax(num))
                throw new EibDptException("value is outside of the range:  raw(" + num + ")  type: " + this);
            return num;
        }

        public override EibData ToRawData(object data)
        {
            uint num;
            // Only an exact uint matches. A boxed int such as the literal 300, a long or null
            // falls to the default case and throws.
            switch (data)
            {
                case uint num1:
                    num = num1;
                    break;
                default:
                    throw new EibDptException("data type is not uint:  raw(" + data + ")  type: " + this);
            }

            if (!TestMinMax(num))
                throw new EibDptException("data is not in 0-4294967295:  raw(" + data + ")  type: " + this);
            // Example: 300 is 0x0000012C, so the array is 00 00 01 2C, the same order FromRawData
            // expects before reversing.
            return new EibData()
            {
                DataBytes = new byte[4]
                {
          (byte) ((num >> 24) & (uint) byte.MaxValue),
          (byte) ((num >> 16) & (uint) byte.MaxValue),
          (byte) ((num >> 8) & (uint) byte.MaxValue),
          (byte) (num & (uint) byte.MaxValue)
                }
            };
        }
    }
}
