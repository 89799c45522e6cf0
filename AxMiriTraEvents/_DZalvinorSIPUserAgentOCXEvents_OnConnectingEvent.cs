/*
 * Carries the line number given to a connecting callback to its handlers.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnConnectingEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnConnectingEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }
}
