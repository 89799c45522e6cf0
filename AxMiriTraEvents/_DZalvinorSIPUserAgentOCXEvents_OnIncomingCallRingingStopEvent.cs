/*
 * Carries the call identifier string given to a ringing-stop callback to its handlers.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent
    {
        public string callId;

        public _DZalvinorSIPUserAgentOCXEvents_OnIncomingCallRingingStopEvent(string callId)
        {
            this.callId = callId;
        }
    }
}
