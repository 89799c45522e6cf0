/*
 * Holds the line number, status code and reason text from a request-failure callback; the
 * constructor does no checking.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEvent
    {
        public int lineNo;
        public int statusCode;
        public string reasonPhrase;

        public _DZalvinorSIPUserAgentOCXEvents_OnRequestFailureResponseEvent(int lineNo, int statusCode, string reasonPhrase)
        {
            this.lineNo = lineNo;
            this.statusCode = statusCode;
            this.reasonPhrase = reasonPhrase;
        }
    }
}
