/*
 * Converts between a string and a fixed 14-byte ASCII field. FromRawData checks the array, then
 * decodes up to the first zero byte, or the whole array if it has none. ToRawData accepts only a
 * string of at most 14 characters and writes its ASCII bytes into a fresh zero-filled 14-byte
 * array. Rejected input throws EibDptException.
 */
using EibDevice.Helper;
using System;
using System.Text;

namespace EibDevice.DPT
{
    public class Dpt16_14ByteString : DptBase
    {
        public override int DptMainNumber
        {
            get
            {
                return 16;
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
                return 0;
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
                return "14byte_string";
            }
        }

        public override int Resolution
        {
            get
            {
                return 1;
            }
        }

        public override int DateLength
        {
            get
            {
                return 14;
            }
        }

        public override object FromRawData(EibData rawData, ValueType type = null)
        {
            if (rawData.DataBytes == null)
                throw new EibDptException("rawData.DataBytes == null,  type: " + this);
            if (!TestBytesArray(rawData.DataBytes))
                throw new EibDptException(
                    "DataBytes array is outside of the range:  length(" + rawData.DataBytes.Length + ")  type: " +
                    this);
            // A zero byte ends the text. Example: "Hi" followed by twelve zero bytes gives index
            // 2, so the result is "Hi".
            int startIndex = Array.IndexOf(rawData.DataBytes, (byte)0);
            // With no zero byte, all 14 bytes are decoded as text.
            startIndex = startIndex >= 0 ? startIndex : rawData.DataBytes.Length;
            // Encoding.ASCII turns any byte above 0x7F into '?'.
            return Encoding.ASCII.GetString(rawData.DataBytes, 0, startIndex);
        }

        public override EibData ToRawData(object data)
        {
            // The new array starts as all zeros, so a shorter string is zero-padded, and
            // FromRawData reads the first zero as the end of the text.
            EibData eibData = new EibData()
            {
                DataBytes = new byte[14]
            };
            string str;
            switch (data)
            {
                // A null argument matches no case and throws.
                case string _:
                    str = (string)data;
                    break;
                default:
                    throw new EibDptException("data type is not string:  raw(" + data + ")  type: " + this);
            }

            // The limit counts characters. ASCII encoding yields one byte per character, so 14
            // characters fill the array exactly.
            if (str.Length > 14)
                throw new EibDptException("string Length > 14:  raw(" + data + ")  type: " + this);
            Encoding.ASCII.GetBytes(str).CopyTo((Array)eibData.DataBytes, 0);
            return eibData;
        }
    }
}
