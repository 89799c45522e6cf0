/*
 * Converts a 16-bit unsigned value between a boxed uint and the two bytes of an EibData, high byte
 * first, with main number 7 and range 0 to 65535. FromRawData decodes the bytes into a uint, and
 * ToRawData encodes a uint back into bytes. Both throw EibDptException when the input fails the
 * null, length, type or range checks from DptBase.
 */
using System;

namespace EibDevice.DPT
{
    /// <summary>
    /// 16 bit
    /// </summary>
    public class Dpt7_2ByteUnsigned : DptBase
    {
        public override int DptMainNumber => 7;

        public override int DptSubNumber => 0;

        public override object MinValue => 0;

        public override object MaxValue => 65535;

        public override string Unit => "";

        public override string ValueTypeName => "2byte_unsigned";

        public override int Resolution => 1;

        public override int DateLength => 2;

        /// <exception cref="EibDptException"></exception>
        public override object FromRawData(Helper.EibData rawData, ValueType type = null)
        {
            if (rawData.DataBytes == null) throw new EibDptException(@"rawData.DataBytes == null,  type: " + this.ToString());
            if (!TestBytesArray(rawData.DataBytes)) throw new EibDptException(@"DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + @")  type: " + this.ToString());
            
            // The first byte is the high byte, so bytes 0x12, 0x34 give 0x1234 = 4660. Only the
            // first two bytes are read.
            uint data = ((uint)rawData.DataBytes[0] << 8) | ((uint)rawData.DataBytes[1]);

            if (!TestMinMax(data)) throw new EibDptException(@"value is outside of the range:  raw(" + data + @")  type: " + this.ToString());

            return data;
        }

        /// <exception cref="EibDptException"></exception>
        public override Helper.EibData ToRawData(object data)
        {
            uint value;
            // Only a boxed uint is accepted. A boxed int of the same value goes to the throwing
            // branch.
            if (data is uint)
            {
                value = (uint)data;
            }
            else
            {
                throw new EibDptException(@"data type is not int:  raw(" + data + @")  type: " + this.ToString());
            }

            if (!TestMinMax(value)) throw new EibDptException(@"data is not in 0-65535:  raw(" + data + @")  type: " + this.ToString());

            // Splits the value high byte first, the reverse of FromRawData, so 4660 gives 0x12,
            // 0x34.
            byte high = (byte)(value >> 8);
            byte low = (byte)(value & 0xFF);
             return new Helper.EibData { DataBytes = new byte[] { high, low } };
        }
    }
}
