/*
 * Converts a 16-bit two's-complement signed value between a boxed Int16 and the two bytes of an
 * EibData, most significant byte first, with main number 8 and range -32768 to 32767. FromRawData
 * reverses a copy of the bytes and decodes it with BitConverter. ToRawData reverses BitConverter's
 * output in the same way, so on a little-endian host the two methods are inverses of each other.
 * Both throw EibDptException on null or rejected bytes, a wrong type or a value out of range.
 */
using System;
using System.Linq;
using System.Text;

namespace EibDevice.DPT
{
    /// <summary>
    /// 16 bit
    /// </summary>
    public class Dpt8_2ByteSigned : DptBase
    {
        public override int DptMainNumber => 8;

        public override int DptSubNumber => 0;

        public override object MinValue => -32768;

        public override object MaxValue => 32767;

        public override string Unit => "";

        public override string ValueTypeName => "2byte_signed";

        public override int Resolution => 1;

        public override int DateLength => 2;

        /// <exception cref="EibDptException"></exception>
        public override object FromRawData(Helper.EibData rawData, ValueType type = null)
        {
            if (rawData.DataBytes == null) throw new EibDptException(@"rawData.DataBytes == null,  type: " + this.ToString());
            if (!TestBytesArray(rawData.DataBytes)) throw new EibDptException(@"DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + @")  type: " + this.ToString());
            // Bus bytes arrive most significant first, and BitConverter reads in host order. On a
            // little-endian host this reversal makes the read correct. A copy is reversed, so
            // rawData.DataBytes keeps its order.
            byte[] bytes = (byte[])rawData.DataBytes.Clone();
            Array.Reverse(bytes);
            // On a little-endian host, bus bytes 0xFF, 0xFE are reversed to 0xFE, 0xFF and read as
            // 0xFFFE, which is -2.
            Int16 data = BitConverter.ToInt16(bytes, 0);
            if (!TestMinMax(data)) throw new EibDptException(@"value is outside of the range:  raw(" + data + @")  type: " + this.ToString());

            return data;
        }
       
        /// <exception cref="EibDptException"></exception>
        public override Helper.EibData ToRawData(object data)
        {
            Int16 value;
            // Only a boxed Int16 passes this check. A boxed int of the same value throws.
            if (data is Int16)
            {
                value = (Int16)data;
            }
            else
            {
                throw new EibDptException(@"data type is not Int16:  raw(" + data + @")  type: " + this.ToString());
            }

            if (!TestMinMax(value)) throw new EibDptException(@"data is not in -32768-32767:  raw(" + data + @")  type: " + this.ToString());

            Helper.EibData ret = new Helper.EibData();
            ret.DataBytes = new byte[2];
            ret.DataBytes = BitConverter.GetBytes(value);
            // GetBytes returns bytes in host order, which is low byte first on a little-endian
            // host. Reversing them gives bus order, so -2 becomes 0xFF, 0xFE.
            Array.Reverse(ret.DataBytes);

            return ret;
        }
    }
}
