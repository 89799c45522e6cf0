/*
 * Carries the call identifier string given to a ringing-start callback to its handlers.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEvent
    {
        public string callId;

        public _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStartEvent(string callId)
        {
            this.callId = callId;
        }
    }
}
