/*
 * Holds an outgoing diagnostic message with the destination address and port, stored without
 * parsing.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEvent
    {
        public string msgSIP;
        public string toIP;
        public int toPort;

        public _DZalvinorSIPUserAgentOCXEvents_OnOutgoingDiagnosticEvent(string msgSIP, string toIP, int toPort)
        {
            this.msgSIP = msgSIP;
            this.toIP = toIP;
            this.toPort = toPort;
        }
    }
}
