/*
 * Defines the message and enum types that the KNX connection classes share. cEIBGrpMsg carries one
 * group telegram in either direction, holding a packed group address that can be shown in
 * main/middle/sub form. The nested enums give message kinds, connection states and priorities.
 * KnxEts5Connection builds these messages for values it receives and reads them back when writing.
 */
using System;

namespace Interface_EIB_Connection
{
    public class EIBObjects
    {
        public class cEIBGrpMsg
        {
            public nMsgType MsgType;
            /// <summary>
            /// Packed address with bits 11 to 14 as main group, bits 8 to 10 as middle group and
            /// bits 0 to 7 as sub group; both string properties ignore bit 15 and above.
            /// </summary>
            public int GroupAddress;
            public int RoutingCnt;
            public Priority Prio;
            public object Data;
            /// <summary>
            /// Read only by KnxEts5Connection.GroupDataWrite together with SizeInBit; the
            /// five-argument and parameterless constructors leave them at false and 0, so such a
            /// value is sent as one byte.
            /// </summary>
            public bool LessThan7Bits;
            public int SizeInBit;

            public cEIBGrpMsg(nMsgType pMsgType, int pGroupAddress, int pRoutingCnt, EIBObjects.Priority pPrio, object pData, Boolean pLessThan7Bits, int pSizeInBit)
                : this(pMsgType, pGroupAddress, pRoutingCnt, pPrio, pData)
            {
                LessThan7Bits = pLessThan7Bits;
                SizeInBit = pSizeInBit;
            }

            public cEIBGrpMsg(nMsgType pMsgType, int pGroupAddress, int pRoutingCnt, EIBObjects.Priority pPrio, object pData)
            {
                MsgType = pMsgType;
                GroupAddress = pGroupAddress;
                RoutingCnt = pRoutingCnt;
                Prio = pPrio;    
                Data = pData;                            
            }

            public cEIBGrpMsg()
            {
            }

            public string GroupAddressAsString
            {
                get
                {
                    // Example: 0x0A05 gives (0x0800>>11)=1, then (0x0200>>8)=2, then 0x05, so the
                    // result is "1/2/5".
                    return ((GroupAddress & 0x7800) >> 11) + "/" +
                                        ((GroupAddress & 0x0700) >> 8) + "/" +
                                        (GroupAddress & 0x00ff);
                }
            }

            public string GroupAddressAsVarName
            {
                get
                {
                    // Same split joined with underscores, so 0x0A05 becomes "1_2_5".
                    return ((GroupAddress & 0x7800) >> 11) + "_" +
                                        ((GroupAddress & 0x0700) >> 8) + "_" +
                                        (GroupAddress & 0x00ff);
                }
            }
        }

        /// <summary>
        /// The explicit values leave gaps: 0 to 2, then 10 to 12, then 98 and 99. Every telegram
        /// received through KnxEts5Connection is tagged Falcon5.
        /// </summary>
        public enum nMsgType
        {
            WriteMsg,
            ReadMsg,
            ResponseMsg,
            ConfirmWriteMsg = 10,
            ConfirmReadMsg,
            ConfirmResponse,
            Falcon5 = 98,
            UnknownMsg = 99
        };

        public enum ConnectionState
        {
            Closed,
            Connected,
        };

        /// <summary>
        /// Default has no bus counterpart: it is sent as Low, and unrecognised incoming priorities
        /// become Default.
        /// </summary>
        public enum Priority
        {
            Alarm,
            High,
            Low,
            System,
            Default,
        };
    }
}
