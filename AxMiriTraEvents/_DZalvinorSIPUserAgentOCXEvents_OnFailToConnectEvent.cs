/*
 * Carries the line number given to a failed-connect callback to its handlers.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnFailToConnectEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }
}
