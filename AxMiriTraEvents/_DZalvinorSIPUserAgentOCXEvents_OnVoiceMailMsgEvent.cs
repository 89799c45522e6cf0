/*
 * Holds a voice mail report: a waiting flag, new and old counts for normal and urgent messages,
 * and an account string. Every value is stored as received.
 */
namespace AxMiriTra
{
    public class _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEvent
    {
        /// <summary>
        /// The flag is stored as given and is not derived from the counts, so it may disagree with
        /// them.
        /// </summary>
        public bool isMsgWaiting;
        public int newMsgCount;
        public int oldMsgCount;
        public int newUrgentMsgCount;
        public int oldUrgentMsgCount;
        public string msgAccount;

        public _DZalvinorSIPUserAgentOCXEvents_OnVoiceMailMsgEvent(bool isMsgWaiting, int newMsgCount, int oldMsgCount, int newUrgentMsgCount, int oldUrgentMsgCount, string msgAccount)
        {
            this.isMsgWaiting = isMsgWaiting;
            this.newMsgCount = newMsgCount;
            this.oldMsgCount = oldMsgCount;
            this.newUrgentMsgCount = newUrgentMsgCount;
            this.oldUrgentMsgCount = oldUrgentMsgCount;
            this.msgAccount = msgAccount;
        }
    }
}
