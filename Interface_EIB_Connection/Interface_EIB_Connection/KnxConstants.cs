/*
 * Fixed GUID strings naming the USB, IP tunneling and IP routing connection types that
 * KnxEts5Connection.Connect compares against.
 */
using System;

namespace Interface_EIB_Connection
{
    public class KnxConstants
    {
        public const String KNX_CONNECTION_GUID_USB ="273a2b65-f373-417d-8ab9-cc4399d6cc12";
        public const String KNX_CONNECTION_GUID_IP ="13bec8e3-969d-4604-83f4-5ebf418e54f6";
        public const String KNX_CONNECTION_GUID_IP_ROUTING ="1c5936c7-157a-4be5-80b0-32d349a095b6";
    }
}
