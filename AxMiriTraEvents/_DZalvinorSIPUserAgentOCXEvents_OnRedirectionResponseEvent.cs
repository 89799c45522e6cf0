/*
 * Holds a redirection response's line number, status code, reason text and contact string. All
 * four values are stored as received.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEvent
    {
        public int lineNo;
        public int statusCode;
        public string reasonPhrase;
        public string contact;

        public _DZalvinorSIPUserAgentOCXEvents_OnRedirectionResponseEvent(int lineNo, int statusCode, string reasonPhrase, string contact)
        {
            this.lineNo = lineNo;
            this.statusCode = statusCode;
            this.reasonPhrase = reasonPhrase;
            this.contact = contact;
        }
    }
}
