/*
 * Carries the line number and digit string passed with a digit callback to its handlers.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEvent
    {
        public int lineNo;
        public string digit;

        public _DZalvinorSIPUserAgentOCXEvents_OnDTMFDigitEvent(int lineNo, string digit)
        {
            this.lineNo = lineNo;
            this.digit = digit;
        }
    }
}
