/*
 * Holds a diagnostic message with the sender's address and port, as received; nothing is parsed or
 * validated.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEvent
    {
        public string msgSIP;
        public string fromIP;
        public int fromPort;

        public _DZalvinorSIPUserAgentOCXEvents_OnIncomingDiagnosticEvent(string msgSIP, string fromIP, int fromPort)
        {
            this.msgSIP = msgSIP;
            this.fromIP = fromIP;
            this.fromPort = fromPort;
        }
    }
}
