/*
 * Maps a four-byte big-endian payload to a signed Int32 and back. FromRawData checks the array
 * with the base-class helpers, reverses a copy so BitConverter reads it in host order, and then
 * range-checks the result against MinValue and MaxValue. ToRawData requires a boxed Int32,
 * range-checks it, and emits the BitConverter bytes reversed so the most significant byte comes
 * first. Errors throw EibDptException, and the message names the type through ToString.
 */
using EibDevice.Helper;
using System;
using System.Linq;
using System.Text;

namespace EibDevice.DPT
{
    public class Dpt13_4ByteSigned : DptBase
    {
        public override int DptMainNumber
        {
            get => 13;
        }
        public override int DptSubNumber
        {
            get => 0;
        }

        public override object MinValue { get => (System.Int32)(-2147483647); }

        public override object MaxValue { get => (System.Int32)2147483647; }

        public override string Unit { get => ""; }

        public override string ValueTypeName { get => "4byte_signed"; }

        public override int Resolution { get => 1; }

        public override int DateLength { get => 4; }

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

            // Reverses a copy of the caller's array, so rawData.DataBytes keeps its order; the
            // reverse assumes a little-endian host for BitConverter.
            byte[] bytes = (byte[])rawData.DataBytes.Clone();
            Array.Reverse (bytes);
            // For example, bytes FF FF FF FE are reversed to FE FF FF FF, which BitConverter reads
            // as -2.
            Int32 data = BitConverter.ToInt32(bytes, 0);

            if (!TestMinMax(data))
            {
                throw new EibDptException("value is outside of the range:  raw(" + data + ")  type: " + ToString());
            }


            return data;
        }




        public override EibData ToRawData(object data)
        {
            // Only a boxed Int32 is accepted here, so other integer types are rejected rather than
            // converted.
            if (data is Int32 == false)
            {
                throw new EibDptException("data type is not Int32:  raw(" + data + ")  type: " + ToString());
            }

            Int32 _data = (Int32)data;

            if (!TestMinMax(_data))
            {
                throw new EibDptException("data is not in -2147483648-2147483647:  raw(" + data + ")  type: " + ToString());
            }

            var eir = new EibData();
            eir.DataBytes = new byte[4];
            eir.DataBytes = BitConverter.GetBytes(_data);
            // On a little-endian host, GetBytes turns 1000 (0x000003E8) into E8 03 00 00, and the
            // reverse sends it out as 00 00 03 E8.
            Array.Reverse(eir.DataBytes);
            return eir;
        }
    }
}
