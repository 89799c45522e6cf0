/*
 * Carries the line number given to a disconnect callback to its handlers.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnDisconnectCallEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }
}
