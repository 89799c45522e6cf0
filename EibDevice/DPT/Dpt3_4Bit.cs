/*
 * Handles the 4-bit dimming-control datapoint, whose value lives in the low nibble of one byte:
 * bit 3 is the control bit and bits 0 to 2 are the step code. FromRawData checks the byte and
 * returns it unchanged, without splitting out the two fields. ToRawData accepts only a byte and
 * masks it to those four bits.
 */
using System;

using EibDevice.Helper;

using HouseBaseData;


namespace EibDevice.DPT
{
    /// <summary>
    /// Control Dimming
    /// </summary>
    public class Dpt3_4Bit : DptBase
    {
        public override int DptMainNumber => 0x3;

        public override int DptSubNumber => 0x0;

        public override object MinValue => 0;

        /// <summary>
        /// Combining both masks gives 0x8 | 0x7 = 0xF, so the allowed raw range is 0 to 15.
        /// </summary>
        public override object MaxValue => this.controlMask | this.stepCodeMask;

        public override string Unit => "";

        public override string ValueTypeName => "4bit";

        public override int Resolution => 1;



        public override int DateLength => 1;

        int controlMask => 0x8;

        int stepCodeMask => 0x7;
        public override object FromRawData(EibData rawData, ValueType type = null)
        {
            if (rawData.DataBytes == null)
            {
                throw new EibDptException("rawData.DataBytes == null,  type: " + this.ToString());
            }

            if (this.TestBytesArray(rawData.DataBytes) == false)
            {
                throw new EibDptException("DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + ")  type: " + this.ToString());
            }
            byte response = rawData.DataBytes[0];

            if (this.TestMinMax(response) == false)
            {
                throw new EibDptException("value is outside of the range:  raw(" + response + ")  type: " + this.ToString());
            }

            // The byte itself is returned, so the result can be passed straight back to ToRawData,
            // which requires a byte.
            return response;
        }
        public override EibData ToRawData(object data)
        {
            EibData d = new EibData() { DataBytes = new byte[1] };
            if ((data is byte) == false)
                throw new EibDptException("data type is not byte:  raw(" + data + ")  type: " + this.ToString());

            byte value = (byte)data;
            // Bits above the low nibble are dropped rather than rejected, for example 0x1B & 0x0F
            // = 0x0B.
            d.DataBytes[0] = (byte)(value & (int)this.MaxValue);
            return d;
        }
    }
}
