/*
 * Holds the five strings of an incoming-call callback. The constructor assigns them in the same
 * order as its parameters, and the fields stay public and writable afterwards.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEvent
    {
        public string callId;
        public string displayName;
        public string userName;
        public string fromURI;
        public string toURI;

        public _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallEvent(string callId, string displayName, string userName, string fromURI, string toURI)
        {
            this.callId = callId;
            this.displayName = displayName;
            this.userName = userName;
            this.fromURI = fromURI;
            this.toURI = toURI;
        }
    }
}
