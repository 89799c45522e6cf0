/*
 * Receives notifications through the _DVideoCapXEvents interface and relays each one to a .NET
 * delegate held in a public field. _DVideoCapXEvents_SinkHelper has one delegate field per
 * interface method, and each method checks its own field and calls it with the same arguments, or
 * returns silently when the field is null. Other code in the same assembly creates the helper,
 * because its constructor is internal, and then fills the delegate fields. Parameters passed by
 * ref carry any value a handler writes back to whoever invoked the interface method.
 */
namespace VIDEOCAPXLib {
    using System.Runtime.InteropServices;
    /// <summary>
    /// Class DVideoCapXEvents_SinkHelper. This class handles incoming event notifications for _DVideoCapXEvents events.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DVideoCapXEvents_SinkHelper : _DVideoCapXEvents {
        
        /// <summary>
        /// Each field holds one delegate of its matching handler type; a multicast delegate here
        /// runs every attached handler in order when the event fires.
        /// </summary>
        public _DVideoCapXEvents_CaptureStartEventHandler m_CaptureStartDelegate;
        
        public _DVideoCapXEvents_CaptureEndEventHandler m_CaptureEndDelegate;
        
        public _DVideoCapXEvents_ClickEventHandler m_ClickDelegate;
        
        public _DVideoCapXEvents_DblClickEventHandler m_DblClickDelegate;
        
        /// <summary>
        /// Its handler takes requestApproved by ref, so it is the one place where a reply to a
        /// connection request can be written back.
        /// </summary>
        public _DVideoCapXEvents_ConnectionRequestEventHandler m_ConnectionRequestDelegate;
        
        public _DVideoCapXEvents_PlayerEndEventHandler m_PlayerEndDelegate;
        
        public _DVideoCapXEvents_PlayerChangeStateEventHandler m_PlayerChangeStateDelegate;
        
        public _DVideoCapXEvents_RecompressCompletedEventHandler m_RecompressCompletedDelegate;
        
        public _DVideoCapXEvents_MouseDownEventHandler m_MouseDownDelegate;
        
        public _DVideoCapXEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        
        public _DVideoCapXEvents_MouseUpEventHandler m_MouseUpDelegate;
        
        public _DVideoCapXEvents_KeyDownEventHandler m_KeyDownDelegate;
        
        public _DVideoCapXEvents_KeyPressEventHandler m_KeyPressDelegate;
        
        public _DVideoCapXEvents_KeyUpEventHandler m_KeyUpDelegate;
        
        public _DVideoCapXEvents_FullscreenLostEventHandler m_FullscreenLostDelegate;
        
        /// <summary>
        /// Its handler gets Abort by ref alongside the progress value, so a handler may change
        /// Abort before the call returns.
        /// </summary>
        public _DVideoCapXEvents_RecompressProgressEventHandler m_RecompressProgressDelegate;
        
        public _DVideoCapXEvents_CaptureReadyEventHandler m_CaptureReadyDelegate;
        
        public _DVideoCapXEvents_DeviceLostEventHandler m_DeviceLostDelegate;
        
        public _DVideoCapXEvents_NewFrameEventHandler m_NewFrameDelegate;
        
        public _DVideoCapXEvents_OnStatusEventHandler m_OnStatusDelegate;
        
        public _DVideoCapXEvents_HTTPUploadProgressEventHandler m_HTTPUploadProgressDelegate;
        
        public _DVideoCapXEvents_ConnectionClosedEventHandler m_ConnectionClosedDelegate;
        
        /// <summary>
        /// Set to 0 by the constructor; no method in this class reads or changes it, so any other
        /// value must be assigned from outside.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Runs the delegate when one is set; with no delegate the notification is dropped and
        /// nothing is raised. Every method below follows this same check-and-forward pattern.
        /// </summary>
        public void CaptureStart() {
            if ((this.m_CaptureStartDelegate != null)) {
                this.m_CaptureStartDelegate();
                return;
            }
            return;
        }
        
        public void CaptureEnd() {
            if ((this.m_CaptureEndDelegate != null)) {
                this.m_CaptureEndDelegate();
                return;
            }
            return;
        }
        
        public void Click() {
            if ((this.m_ClickDelegate != null)) {
                this.m_ClickDelegate();
                return;
            }
            return;
        }
        
        public void DblClick() {
            if ((this.m_DblClickDelegate != null)) {
                this.m_DblClickDelegate();
                return;
            }
            return;
        }
        
        /// <summary>
        /// requestApproved is passed straight through by ref: if the caller passes 0 and the
        /// handler writes 5, the caller sees 5 after return; with no handler the 0 comes back
        /// unchanged.
        /// </summary>
        public void ConnectionRequest(string psAddress, ref int requestApproved) {
            if ((this.m_ConnectionRequestDelegate != null)) {
                this.m_ConnectionRequestDelegate(psAddress, ref requestApproved);
                return;
            }
            return;
        }
        
        public void PlayerEnd() {
            if ((this.m_PlayerEndDelegate != null)) {
                this.m_PlayerEndDelegate();
                return;
            }
            return;
        }
        
        /// <summary>
        /// newState is forwarded as a plain int, with no checking or mapping of its value.
        /// </summary>
        public void PlayerChangeState(int newState) {
            if ((this.m_PlayerChangeStateDelegate != null)) {
                this.m_PlayerChangeStateDelegate(newState);
                return;
            }
            return;
        }
        
        public void RecompressCompleted() {
            if ((this.m_RecompressCompletedDelegate != null)) {
                this.m_RecompressCompletedDelegate();
                return;
            }
            return;
        }
        
        /// <summary>
        /// button and shift arrive as short and x and y as int, and all four go to the handler
        /// exactly as received; MouseMove and MouseUp below do the same.
        /// </summary>
        public void MouseDown(short button, short shift, int x, int y) {
            if ((this.m_MouseDownDelegate != null)) {
                this.m_MouseDownDelegate(button, shift, x, y);
                return;
            }
            return;
        }
        
        public void MouseMove(short button, short shift, int x, int y) {
            if ((this.m_MouseMoveDelegate != null)) {
                this.m_MouseMoveDelegate(button, shift, x, y);
                return;
            }
            return;
        }
        
        public void MouseUp(short button, short shift, int x, int y) {
            if ((this.m_MouseUpDelegate != null)) {
                this.m_MouseUpDelegate(button, shift, x, y);
                return;
            }
            return;
        }
        
        /// <summary>
        /// KeyCode is by ref while Shift is by value, so only the key code can be changed by the
        /// handler and seen by the caller; KeyUp works the same way.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift) {
            if ((this.m_KeyDownDelegate != null)) {
                this.m_KeyDownDelegate(ref KeyCode, Shift);
                return;
            }
            return;
        }
        
        /// <summary>
        /// KeyAscii is by ref; if a multicast delegate is attached, each handler sees the value
        /// left by the one before it.
        /// </summary>
        public void KeyPress(ref short KeyAscii) {
            if ((this.m_KeyPressDelegate != null)) {
                this.m_KeyPressDelegate(ref KeyAscii);
                return;
            }
            return;
        }
        
        public void KeyUp(ref short KeyCode, short Shift) {
            if ((this.m_KeyUpDelegate != null)) {
                this.m_KeyUpDelegate(ref KeyCode, Shift);
                return;
            }
            return;
        }
        
        public void FullscreenLost() {
            if ((this.m_FullscreenLostDelegate != null)) {
                this.m_FullscreenLostDelegate();
                return;
            }
            return;
        }
        
        /// <summary>
        /// Progress is passed by value and Abort by ref; without a handler Abort returns holding
        /// whatever the caller put in it.
        /// </summary>
        public void RecompressProgress(int Progress, ref int Abort) {
            if ((this.m_RecompressProgressDelegate != null)) {
                this.m_RecompressProgressDelegate(Progress, ref Abort);
                return;
            }
            return;
        }
        
        public void CaptureReady() {
            if ((this.m_CaptureReadyDelegate != null)) {
                this.m_CaptureReadyDelegate();
                return;
            }
            return;
        }
        
        public void DeviceLost() {
            if ((this.m_DeviceLostDelegate != null)) {
                this.m_DeviceLostDelegate();
                return;
            }
            return;
        }
        
        public void NewFrame() {
            if ((this.m_NewFrameDelegate != null)) {
                this.m_NewFrameDelegate();
                return;
            }
            return;
        }
        
        /// <summary>
        /// Both status values are forwarded as raw ints; the helper places no meaning or range on
        /// them.
        /// </summary>
        public void OnStatus(int nStatusType, int nStatus) {
            if ((this.m_OnStatusDelegate != null)) {
                this.m_OnStatusDelegate(nStatusType, nStatus);
                return;
            }
            return;
        }
        
        /// <summary>
        /// BytesSent is by value and abort by ref, the same shape as RecompressProgress, so a
        /// handler can write to abort while an upload is reported.
        /// </summary>
        public void HTTPUploadProgress(int BytesSent, ref int abort) {
            if ((this.m_HTTPUploadProgressDelegate != null)) {
                this.m_HTTPUploadProgressDelegate(BytesSent, ref abort);
                return;
            }
            return;
        }
        
        /// <summary>
        /// psAddress and reason are passed by value, so nothing the handler does flows back to the
        /// caller.
        /// </summary>
        public void ConnectionClosed(string psAddress, int reason) {
            if ((this.m_ConnectionClosedDelegate != null)) {
                this.m_ConnectionClosedDelegate(psAddress, reason);
                return;
            }
            return;
        }
        
        /// <summary>
        /// Internal, so only code in this assembly can create the helper. Every delegate starts
        /// null and the cookie starts at 0, so until fields are assigned every interface method
        /// returns without doing anything.
        /// </summary>
        internal _DVideoCapXEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_CaptureStartDelegate = null;
            this.m_CaptureEndDelegate = null;
            this.m_ClickDelegate = null;
            this.m_DblClickDelegate = null;
            this.m_ConnectionRequestDelegate = null;
            this.m_PlayerEndDelegate = null;
            this.m_PlayerChangeStateDelegate = null;
            this.m_RecompressCompletedDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_MouseMoveDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_KeyDownDelegate = null;
            this.m_KeyPressDelegate = null;
            this.m_KeyUpDelegate = null;
            this.m_FullscreenLostDelegate = null;
            this.m_RecompressProgressDelegate = null;
            this.m_CaptureReadyDelegate = null;
            this.m_DeviceLostDelegate = null;
            this.m_NewFrameDelegate = null;
            this.m_OnStatusDelegate = null;
            this.m_HTTPUploadProgressDelegate = null;
            this.m_ConnectionClosedDelegate = null;
        }
    }
}
