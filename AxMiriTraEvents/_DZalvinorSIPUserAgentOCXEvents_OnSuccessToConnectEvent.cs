/*
 * Holds the line number plus the remote media address and port reported on a successful connect.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent
    {
        public int lineNo;
        public string toRTPIP;
        public int toRTPPort;

        public _DZalvinorSIPUserAgentOCXEvents_OnSuccessToConnectEvent(int lineNo, string toRTPIP, int toRTPPort)
        {
            this.lineNo = lineNo;
            this.toRTPIP = toRTPIP;
            this.toRTPPort = toRTPPort;
        }
    }
}
