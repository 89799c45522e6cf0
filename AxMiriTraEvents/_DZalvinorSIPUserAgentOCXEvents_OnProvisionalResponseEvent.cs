/*
 * Holds the line number, status code and reason text from a provisional-response callback, stored
 * unchanged.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEvent
    {
        public int lineNo;
        public int statusCode;
        public string reasonPhrase;

        public _DZalvinorSIPUserAgentOCXEvents_OnProvisionalResponseEvent(int lineNo, int statusCode, string reasonPhrase)
        {
            this.lineNo = lineNo;
            this.statusCode = statusCode;
            this.reasonPhrase = reasonPhrase;
        }
    }
}
