/*
 * Carries the line number given to a transfer-accepted callback to its handlers.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnCallTransferAcceptedEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }
}
