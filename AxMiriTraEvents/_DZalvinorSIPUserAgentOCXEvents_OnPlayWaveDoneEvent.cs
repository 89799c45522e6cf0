/*
 * Carries the line number given to a playback-done callback to its handlers.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEvent
    {
        public int lineNo;

        public _DZalvinorSIPUserAgentOCXEvents_OnPlayWaveDoneEvent(int lineNo)
        {
            this.lineNo = lineNo;
        }
    }
}
