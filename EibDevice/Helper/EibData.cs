/*
 * Holds one bus telegram (target, source, kind and data bytes) and converts it to and from a short
 * text form such as "GVW-(12,0)" or "GVR-1". The text is a kind code, a hyphen, then either one
 * bare byte or a parenthesised comma list. The string constructor parses this form, and
 * EibDptDataToString writes it back.
 */
using System.Collections.Generic;
using EibDevice.Address;

namespace EibDevice.Helper
{
    public class EibData
    {
        /// <summary>
        /// Empty write telegram with no addresses and no bytes, so EibDptDataToString gives "GVW-".
        /// </summary>
        public EibData()
        {
            EibAddressTo = null;
            EibAddressFrom = null;
            DataType = eDataType.GroupValueWrite;
            DataBytes = new byte[] { };
            IsBinary = false;
        }

        public EibData(EibAddress eibAddressTo, EibAddress eibAddressFrom, string eibData)
        {
            EibAddressTo = eibAddressTo;
            EibAddressFrom = eibAddressFrom;
            StringToEibData(eibData);
        }

        public EibAddress EibAddressTo { get; set; }
        public EibAddress EibAddressFrom { get; set; }
        public byte[] DataBytes { get; set; }
        public bool IsBinary { get; set; }

        public eDataType DataType { get; set; }


        public string EibDptDataToString()
        {
            string str = "";
            str = DataTypeToString(DataType) + "-" + DptDataToString(DataBytes);

            return str;
        }


        /// <summary>
        /// Splits at '-' and uses only the first two parts. A string with no '-' throws at
        /// split[1], and anything after a second '-' is ignored.
        /// </summary>
        private void StringToEibData(string s)
        {
            var split = s.Split(new[] { '-' });
            DataType = StringToDataType(split[0]);
            DataBytes = StringToDptData(split[1]).ToArray();
        }

        /// <summary>
        /// Only the exact upper-case codes are accepted; anything else throws.
        /// </summary>
        private eDataType StringToDataType(string s)
        {
            switch (s)
            {
                case "GVW":
                    return eDataType.GroupValueWrite;
                case "GVR":
                    return eDataType.GroupValueRead;
                default:
                    throw new System.Exception("StringToDataType() eDataType is not valid");
            }
        }

        private string DataTypeToString(eDataType dT)
        {
            switch (dT)
            {
                case eDataType.GroupValueWrite:
                    return "GVW";
                case eDataType.GroupValueRead:
                    return "GVR";
                default:
                    throw new System.Exception("DataTypeToString() eDataType is not valid");
            }
        }

        private string DptDataToString(byte[] b)
        {
            var res = "";
            if (b == null || b.Length < 1)
                return res;

            // A lone byte is written bare only when it was parsed bare (IsBinary); otherwise it is
            // bracketed, so "GVW-1" and "GVW-(1)" each come back unchanged.
            if (b.Length == 1 && IsBinary)
            {
                res = $"{b[0]}";
            }
            else
            {
                res = "(";
                foreach (var bb in b)
                {
                    if (res != "(")
                        res += ",";
                    res += bb.ToString();
                }

                res += ")";
            }

            return res;
        }

        private List<byte> StringToDptData(string s)
        {
            List<byte> b = new List<byte>();
            byte tmp = 0;

            // In the bracketed form, entries that are not bytes are dropped silently:
            // "(1,x,300,4)" gives [1,4], and "()" gives no bytes. Only a bare value sets IsBinary,
            // and any other text that is not a byte throws.
            if (s.StartsWith("(") && s.EndsWith(")"))
            {
                s = s.Replace("(", "").Replace(")", "");
                var splitStr = s.Split(new[] { ',' });
                foreach (var t in splitStr)
                {
                    tmp = 0;
                    if (byte.TryParse(t, out tmp))
                    {
                        b.Add(tmp);
                    }
                }
            }
            else if (byte.TryParse(s, out tmp))
            {
                b.Add(tmp);
                IsBinary = true;
            }
            else
            {
                throw new System.Exception("StringToDptData() string is not valid bytes");
            }

            return b;
        }

        public enum eDataType
        {
            GroupValueWrite,
            GroupValueRead
        }
    }
}
