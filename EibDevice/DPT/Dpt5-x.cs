/*
 * Converts between one-byte unsigned values of EIB data point type 5 and the EibData bytes sent on
 * the bus. The first class reads or writes a single raw byte, checking the array with
 * TestBytesArray and the value with TestMinMax. Its subclasses change the sub number, limits, unit
 * and display name. 5.001 and 5.003 also replace both conversions so that raw 0 to 255 maps to 0
 * to 100 percent or 0 to 360 degrees. 5.004 adds a static helper that encodes any value that can
 * be cast to byte.
 */
using EibDevice.Helper;
using System;

namespace EibDevice.DPT
{
    /// <summary>
    /// Sub number 0 is the generic one-byte type; subclasses that need no scaling inherit both
    /// conversions unchanged.
    /// </summary>
    public class Dpt5_1ByteUnsigned : DptBase
    {
        #region Values

        public override int DptMainNumber
        {
            get { return 5; }
        }

        public override int DptSubNumber
        {
            get { return 0; }
        }

        public override object MinValue
        {
            get { return 0; }
        }

        public override object MaxValue
        {
            get { return 255; }
        }

        public override string Unit
        {
            get { return ""; }
        }

        public override string ValueTypeName
        {
            get { return "1byte_unsigned"; }
        }

        public override int Resolution
        {
            get { return 1; }
        }

        public override int DateLength
        {
            get { return 1; }
        }

        #endregion Values

        /// <summary>
        /// Checks run in order: null array, then array shape, then value range. The type argument
        /// is not used, and the result is always a boxed byte equal to the raw byte.
        /// </summary>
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

            // Only the first byte is read; any further bytes are ignored once TestBytesArray has
            // accepted the array.
            var data = rawData.DataBytes[0];

            if (!TestMinMax(data))
            {
                throw new EibDptException("value is outside of the range:  raw(" + data + ")  type: " + ToString());
            }

            return data;
        }

        /// <summary>
        /// Only a boxed byte is accepted, so an int such as 5 is rejected even though it is in
        /// range; callers must cast first, as GetBytes in 5.004 does.
        /// </summary>
        public override EibData ToRawData(object data)
        {
            byte value;
            if (data is byte)
                value = (byte)data;
            else
                throw new EibDptException("data type is not byte:  raw(" + data + ")  type: " + ToString());

            if (!TestMinMax(value))
            {
                throw new EibDptException("data is not in byte:  raw(" + data + ")  type: " + ToString());
            }

            // The encoded result always holds exactly one byte.
            return new EibData() { DataBytes = new[] { value } };
        }
    }

    /// <summary>
    /// Percent
    /// </summary>
    public sealed class Dpt5_001_Percent : Dpt5_1ByteUnsigned
    {
        public override int DptSubNumber
        {
            get { return 1; }
        }

        public override object MinValue
        {
            get { return 0; }
        }

        public override object MaxValue
        {
            get { return 100; }
        }

        public override string Unit
        {
            get { return "%"; }
        }

        public override string ValueTypeName
        {
            get { return "Percent (0-100%)"; }
        }

        /// <summary>
        /// Array checks match the base method, but the byte is scaled instead of returned, so raw
        /// 255 reads as 100.
        /// </summary>
        public override object FromRawData(EibData rawData, ValueType returnType = null)
        {
            if (rawData.DataBytes == null)
            {
                throw new EibDptException("rawData.DataBytes == null,  type: " + ToString());
            }

            if (!TestBytesArray(rawData.DataBytes))
            {
                throw new EibDptException("DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + ")  type: " + ToString());
            }

            // Division by 2.55 maps 0 to 255 onto 0 to 100: raw 128 gives 50.196, raw 64 gives
            // 25.098.
            float data = rawData.DataBytes[0] / 2.55f;

            // returnType is compared by its runtime type, so a float only comes back when the
            // caller passes a boxed float value; with null or any other type the rounded byte is
            // returned.
            if (returnType is float)
            {
                // The range check is done before returning in both branches, on the unrounded
                // float.
                if (!TestMinMax(data))
                {
                    throw new EibDptException("value is outside of the range:  raw(" + data + ")  type: " + ToString());
                }
                return data; //convert to value with float
            }
            else
            {
                if (!TestMinMax(data))
                {
                    throw new EibDptException("value is outside of the range:  raw(" + data + ")  type: " + ToString());
                }
                // The value is rounded before the cast, so raw 128 returns 50 and raw 1 (0.392)
                // returns 0.
                return (byte)Math.Round(data, MidpointRounding.AwayFromZero); //convert return to (byte)
            }
        }

        /// <summary>
        /// The dynamic multiply accepts any numeric type (int, byte, float, double), unlike the
        /// base method, which needs a boxed byte. A non-numeric argument fails at runtime when the
        /// operator is bound.
        /// </summary>
        public override EibData ToRawData(object data)
        {
            var value = (float)((dynamic)data * 2.55);

            // The value is rounded: 50 gives 127.5 and then 128, 100 gives 255. Values outside 0 to
            // 100 do not raise an error here.
            return new EibData() { DataBytes = new[] { (byte)Math.Round(value, MidpointRounding.AwayFromZero) } };
        }
    }

    /// <summary>
    /// angle in degrees
    /// </summary>
    public sealed class Dpt5_003_Degree : Dpt5_1ByteUnsigned
    {
        public override int DptSubNumber
        {
            get { return 3; }
        }

        public override object MinValue
        {
            get { return 0; }
        }

        public override object MaxValue
        {
            // Raw bytes 0 to 255 are scaled to 0 to 360 degrees, as 5.001 scales them to percent.
            get { return 360; }
        }

        public override string Unit
        {
            get { return "°"; }
        }

        public override string ValueTypeName
        {
            get { return "Degree (0-360)"; }
        }

        /// <summary>
        /// base.FromRawData returns a boxed byte, so the unboxing cast to byte is valid. That base
        /// call also does the null, length and range checks before scaling.
        /// </summary>
        public override object FromRawData(EibData rawData, ValueType returnType = null)
        {
            // The base checks the array; the byte is then scaled so 255 reads as 360: raw 128
            // gives 180.706. As for 5.001, a float comes back only for a boxed float returnType,
            // else the rounded whole degrees (raw 128 returns 181).
            float data = (byte)base.FromRawData(rawData) * 360f / 255f;
            // Unlike 5.001, no range check is made on the scaled value; both branches return it
            // directly.
            if (returnType is float)
                return data;
            return (int)Math.Round(data, MidpointRounding.AwayFromZero);
        }

        public override EibData ToRawData(object data)
        {
            // Any numeric type is accepted, as for 5.001: 180 gives 127.5 and then 128, 360 gives
            // 255. Values outside 0 to 360 do not raise an error here.
            var value = (float)((dynamic)data * 255 / 360.0);
            return new EibData() { DataBytes = new[] { (byte)Math.Round(value, MidpointRounding.AwayFromZero) } };
        }
    }

    /// <summary>
    /// percentage (unsigned char)
    /// </summary>
    public sealed class Dpt5_004_PercentU8 : Dpt5_1ByteUnsigned
    {
        public override int DptSubNumber
        {
            get { return 4; }
        }

        public override object MinValue
        {
            get { return 0; }
        }

        public override object MaxValue
        {
            get { return 255; }
        }

        public override string Unit
        {
            get { return "%"; }
        }

        public override string ValueTypeName
        {
            get { return "Percent (0-255%)"; }
        }

        /// <summary>
        /// Main and sub number of this type written as text.
        /// </summary>
        public static string DptAsString = "5.004";

        /// <summary>
        /// The dynamic value is cast to byte before encoding because the inherited ToRawData
        /// accepts only a boxed byte. For example, 200 becomes the single byte 200. A new instance
        /// is created on each call.
        /// </summary>
        public static byte[] GetBytes(dynamic value)
        {
            var dpt514 = new Dpt5_004_PercentU8();
            var byteValue = (byte)value;
            return dpt514.ToRawData(byteValue).DataBytes;
        }
    }

    /// <summary>
    /// DecimalFactor...
    /// </summary>
    public sealed class Dpt5_005_DecimalFactor : Dpt5_1ByteUnsigned
    {
        /// <summary>
        /// Same 0 to 255 range and unscaled byte conversion as the base type; only the sub number
        /// and name differ.
        /// </summary>
        public override int DptSubNumber
        {
            get { return 5; }
        }

        public override object MinValue
        {
            get { return 0; }
        }

        public override object MaxValue
        {
            get { return 255; }
        }

        public override string Unit
        {
            get { return ""; }
        }

        public override string ValueTypeName
        {
            get { return "DecimalFactor (0-255)"; }
        }
    }

    /// <summary>
    /// Tariff...
    /// </summary>
    public sealed class Dpt5_006_Tariff : Dpt5_1ByteUnsigned
    {
        /// <summary>
        /// Inherits the unscaled byte conversion, so a tariff value is the raw byte itself.
        /// </summary>
        public override int DptSubNumber
        {
            get { return 6; }
        }

        public override object MinValue
        {
            get { return 0; }
        }

        public override object MaxValue
        {
            get { return 255; }
        }

        public override string Unit
        {
            get { return ""; }
        }

        public override string ValueTypeName
        {
            get { return "Tariff (0-255)"; }
        }
    }
    /// <summary>
    /// CounterPulses...
    /// </summary>
    public sealed class Dpt5_010_CounterPulses : Dpt5_1ByteUnsigned
    {
        /// <summary>
        /// Inherits the unscaled byte conversion: raw 42 reads as 42 pulses.
        /// </summary>
        public override int DptSubNumber
        {
            get { return 10; }
        }

        public override object MinValue
        {
            get { return 0; }
        }

        public override object MaxValue
        {
            get { return 255; }
        }

        public override string Unit
        {
            get { return ""; }
        }

        public override string ValueTypeName
        {
            get { return "CounterPulses (0-255)"; }
        }
    }

    /// <summary>
    /// FanSpeed...
    /// </summary>
    public sealed class Dpt5_100_FanSpeed : Dpt5_1ByteUnsigned
    {
        /// <summary>
        /// Inherits the unscaled byte conversion; a fan speed of 255 is sent as the single byte
        /// 255.
        /// </summary>
        public override int DptSubNumber
        {
            get { return 100; }
        }

        public override object MinValue
        {
            get { return 0; }
        }

        public override object MaxValue
        {
            get { return 255; }
        }

        public override string Unit
        {
            get { return ""; }
        }

        public override string ValueTypeName
        {
            get { return "FanSpeed (0-255)"; }
        }
    }
}
