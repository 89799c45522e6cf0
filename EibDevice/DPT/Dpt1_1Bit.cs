/*
 * Converts one-byte bus payloads to and from a boolean for the 1-bit datapoint family. FromRawData
 * checks the byte array and the value range through base-class helpers, then reads any nonzero
 * first byte as true. ToRawData does the reverse. The sealed subclasses only change the sub number
 * and the name, and the Up/Down type adds fixed byte patterns.
 */
using System;

using EibDevice.Helper;

using HouseBaseData;


namespace EibDevice.DPT
{
    public class Dpt1_1Bit : DptBase
    {
        public override int DptMainNumber => 0x1;

        public override int DptSubNumber => 0x0;

        public override object MinValue => 0;

        public override object MaxValue => 1;

        public override string Unit => "";

        public override string ValueTypeName => "1bit";

        public override int Resolution => 1;



        public override int DateLength => 1;

        public override object FromRawData(EibData rawData, ValueType type = null)
        {
            // The null check has to come first because the error message below reads
            // DataBytes.Length.
            if (rawData.DataBytes == null)
            {
                throw new EibDptException("rawData.DataBytes == null,  type: " + this.ToString());
            }

            if (this.TestBytesArray(rawData.DataBytes) == false)
            {
                throw new EibDptException("DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + ")  type: " + this.ToString());
            }
            // Only the first byte carries the value, and it is checked against the range 0 to 1.
            byte response = rawData.DataBytes[0];

            if (this.TestMinMax(response) == false)
            {
                throw new EibDptException("value is outside of the range:  raw(" + response + ")  type: " + this.ToString());
            }
            bool retVal = false;
            // Any value above zero counts as true, so a raw 1 gives true and a raw 0 gives false.
            if (response > 0)
                retVal = true;
            return retVal;
        }
        public override EibData ToRawData(object data)
        {
            EibData d = new EibData() { DataBytes = new byte[1] };
            // Only a boxed bool is accepted, and anything else fails here before any byte is
            // written.
            if ((data is bool) == false)
                throw new EibDptException("data type is not bool:  raw(" + data + ")  type: " + this.ToString());

            bool value = (bool)data;
            // True is written as 0x01 and false as 0x00, which are the same bytes FromRawData
            // reads back.
            d.DataBytes[0] = (byte)(value ? 1 : 0);
            d.IsBinary = true;
            return d;
        }
    }
    /// <summary>
    /// On / Off
    /// </summary>
    public sealed class Dpt1_001_Switch : Dpt1_1Bit
    {
        public override int DptSubNumber => 0x1;

        public override string ValueTypeName => "Switch";
    }

    /// <summary>
    /// True / False
    /// </summary>
    public sealed class Dpt1_002_Bool : Dpt1_1Bit
    {
        public override int DptSubNumber => 0x2;

        public override string ValueTypeName => "Bool";
    }

    /// <summary>
    /// Up / Down
    /// </summary>
    public sealed class Dpt1_008_UpDown : Dpt1_1Bit
    {
        public override int DptSubNumber => 0x8;

        public override string ValueTypeName => "Up/Down";

        /// <summary>
        /// Up is a single zero byte and down is a single 0x01 byte, the same as ToRawData gives for
        /// false and true.
        /// </summary>
        public static byte[] GetBytesForUp()
        {
            return new byte[1];
        }

        public static byte[] GetBytesForDown()
        {
            return new byte[1] { 0x1 };
        }
    }
}
