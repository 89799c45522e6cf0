namespace AxMiriTra
{
    /// <summary>
    /// The sink callbacks of the hold, transfer, extended registration and session-lost events.
    /// </summary>
    public partial class AxZalvinorSIPUserAgentOCXEventMulticaster
    {
        public virtual void OnFailToTransfer(int lineNo, int statusCode, string reasonPhrase)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnFailToTransferEvent(lineNo, statusCode, reasonPhrase);
            this.parent.RaiseOnOnFailToTransfer(this.parent, e);
        }

        public virtual void OnFailToRegisterEx(int statusCode, string reasonPhrase)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnFailToRegisterExEvent(statusCode, reasonPhrase);
            this.parent.RaiseOnOnFailToRegisterEx(this.parent, e);
        }

        public virtual void OnFailToReRegisterEx(int statusCode, string reasonPhrase)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnFailToReRegisterExEvent(statusCode, reasonPhrase);
            this.parent.RaiseOnOnFailToReRegisterEx(this.parent, e);
        }

        public virtual void OnSessionLostEvent(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnSessionLostEventEvent(lineNo);
            this.parent.RaiseOnOnSessionLostEvent(this.parent, e);
        }

        public virtual void OnSuccessToHold(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnSuccessToHoldEvent(lineNo);
            this.parent.RaiseOnOnSuccessToHold(this.parent, e);
        }

        public virtual void OnTryingToHold(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnTryingToHoldEvent(lineNo);
            this.parent.RaiseOnOnTryingToHold(this.parent, e);
        }

        public virtual void OnFailToHold(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnFailToHoldEvent(lineNo);
            this.parent.RaiseOnOnFailToHold(this.parent, e);
        }

        public virtual void OnSuccessToUnHold(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnSuccessToUnHoldEvent(lineNo);
            this.parent.RaiseOnOnSuccessToUnHold(this.parent, e);
        }

        public virtual void OnTryingToUnHold(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnTryingToUnHoldEvent(lineNo);
            this.parent.RaiseOnOnTryingToUnHold(this.parent, e);
        }

        public virtual void OnFailToUnHold(int lineNo)
        {
            _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEvent e = new _DZalvinorSIPUserAgentOCXEvents_OnFailToUnHoldEvent(lineNo);
            this.parent.RaiseOnOnFailToUnHold(this.parent, e);
        }
    }
}
