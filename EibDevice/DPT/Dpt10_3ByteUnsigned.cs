/*
 * Maps a three-byte big-endian payload to a UInt32 and back, covering 0 to 16777215. FromRawData
 * checks the byte array with the base-class helpers, assembles the value with shifts, and
 * range-checks the result. ToRawData requires a boxed UInt32, range-checks it, and splits it into
 * three bytes, most significant first. A failure in either direction throws EibDptException, whose
 * message includes the type's ToString text.
 */
using EibDevice.Helper;
using System;

namespace EibDevice.DPT
{
    public class Dpt10_3ByteUnsigned : DptBase
    {
        public override int DptMainNumber
        {
            get => 10;
        }
        public override int DptSubNumber
        {
            get => 0;
        }

        public override object MinValue { get => 0; }

        public override object MaxValue { get => 16777215; }

        public override string Unit { get => ""; }

        public override string ValueTypeName { get => "3byte_unsigned"; }

        public override int Resolution { get => 1; }

        public override int DateLength { get => 3; }

        public override object FromRawData(EibData rawData, ValueType type = null)
        {
            if (rawData.DataBytes == null)
            {
                throw new EibDptException("rawData.DataBytes == null,  type: " + ToString());
            }

            if (!TestBytesArray(rawData.DataBytes))
            {
                throw new EibDptException("DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + ")  type: " + ToString());
            }


            // The most significant byte comes first: bytes 0x01 0x02 0x03 give 0x010203, which is
            // 66051. Each byte is cast to UInt32 before shifting, so the OR combines unsigned
            // values.
            UInt32 data = (UInt32)rawData.DataBytes[0] << 16 | (UInt32)rawData.DataBytes[1] << 8 | (UInt32)rawData.DataBytes[2];


            if (!TestMinMax(data))
            {
                throw new EibDptException("value is outside of the range:  raw(" + data + ")  type: " + ToString());
            }


            return data;
        }




        public override EibData ToRawData(object data)
        {
            // Only a boxed UInt32 passes this check, so an int or long holding the same value is
            // rejected rather than converted.
            if (data is UInt32 == false)
            {
                throw new EibDptException("data type is not uint:  raw(" + data + ")  type: " + ToString());
            }

            UInt32 _data = (UInt32)data;

            if (!TestMinMax(_data))
            {
                throw new EibDptException("data is not in 0-16777215:  raw(" + data + ")  type: " + ToString());
            }

            byte b1 = (byte)(_data >> 16 & 0xff);
            byte b2 = (byte)(_data >> 8 & 0xff);
            byte b3 = (byte)(_data & 0xff);


           
            var eir = new EibData();
            eir.DataBytes = new byte[] {b1,b2,b3 };
            return eir;
        }
    }
}
