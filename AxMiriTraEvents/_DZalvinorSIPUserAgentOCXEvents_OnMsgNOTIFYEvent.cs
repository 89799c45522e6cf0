/*
 * Carries the raw message string of a NOTIFY callback to its handlers.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEvent
    {
        public string msg;

        public _DZalvinorSIPUserAgentOCXEvents_OnMsgNOTIFYEvent(string msg)
        {
            this.msg = msg;
        }
    }
}
