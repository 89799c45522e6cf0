using System;
using System.Runtime.InteropServices;
using VIDEOCAPXLib;

namespace AxVIDEOCAPXLib {

    // The event side of the AxVideoCapX wrapper: the event classes and handler types of the
    // events that carry values, and the sink the control calls, which raises them on the wrapper.

    public delegate void _DVideoCapXEvents_ConnectionRequestEventHandler(object sender, _DVideoCapXEvents_ConnectionRequestEvent e);

    public class _DVideoCapXEvents_ConnectionRequestEvent {
        public string fromAddress;
        public int cancel;

        public _DVideoCapXEvents_ConnectionRequestEvent(string fromAddress, int cancel) {
            this.fromAddress = fromAddress;
            this.cancel = cancel;
        }
    }

    public delegate void _DVideoCapXEvents_PlayerChangeStateEventHandler(object sender, _DVideoCapXEvents_PlayerChangeStateEvent e);

    public class _DVideoCapXEvents_PlayerChangeStateEvent {
        public int newState;

        public _DVideoCapXEvents_PlayerChangeStateEvent(int newState) {
            this.newState = newState;
        }
    }

    public delegate void _DVideoCapXEvents_MouseDownEventHandler(object sender, _DVideoCapXEvents_MouseDownEvent e);

    public class _DVideoCapXEvents_MouseDownEvent {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DVideoCapXEvents_MouseDownEvent(short button, short shift, int x, int y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void _DVideoCapXEvents_MouseMoveEventHandler(object sender, _DVideoCapXEvents_MouseMoveEvent e);

    public class _DVideoCapXEvents_MouseMoveEvent {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DVideoCapXEvents_MouseMoveEvent(short button, short shift, int x, int y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void _DVideoCapXEvents_MouseUpEventHandler(object sender, _DVideoCapXEvents_MouseUpEvent e);

    public class _DVideoCapXEvents_MouseUpEvent {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _DVideoCapXEvents_MouseUpEvent(short button, short shift, int x, int y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public delegate void _DVideoCapXEvents_KeyDownEventHandler(object sender, _DVideoCapXEvents_KeyDownEvent e);

    public class _DVideoCapXEvents_KeyDownEvent {
        public short keyCode;
        public short shift;

        public _DVideoCapXEvents_KeyDownEvent(short keyCode, short shift) {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public delegate void _DVideoCapXEvents_KeyPressEventHandler(object sender, _DVideoCapXEvents_KeyPressEvent e);

    public class _DVideoCapXEvents_KeyPressEvent {
        public short keyAscii;

        public _DVideoCapXEvents_KeyPressEvent(short keyAscii) {
            this.keyAscii = keyAscii;
        }
    }

    public delegate void _DVideoCapXEvents_KeyUpEventHandler(object sender, _DVideoCapXEvents_KeyUpEvent e);

    public class _DVideoCapXEvents_KeyUpEvent {
        public short keyCode;
        public short shift;

        public _DVideoCapXEvents_KeyUpEvent(short keyCode, short shift) {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public delegate void _DVideoCapXEvents_RecompressProgressEventHandler(object sender, _DVideoCapXEvents_RecompressProgressEvent e);

    public class _DVideoCapXEvents_RecompressProgressEvent {
        public int nPercent;
        public int cancel;

        public _DVideoCapXEvents_RecompressProgressEvent(int nPercent, int cancel) {
            this.nPercent = nPercent;
            this.cancel = cancel;
        }
    }

    public delegate void _DVideoCapXEvents_OnStatusEventHandler(object sender, _DVideoCapXEvents_OnStatusEvent e);

    public class _DVideoCapXEvents_OnStatusEvent {
        public int status;
        public int hr;

        public _DVideoCapXEvents_OnStatusEvent(int status, int hr) {
            this.status = status;
            this.hr = hr;
        }
    }

    public delegate void _DVideoCapXEvents_HTTPUploadProgressEventHandler(object sender, _DVideoCapXEvents_HTTPUploadProgressEvent e);

    public class _DVideoCapXEvents_HTTPUploadProgressEvent {
        public int percent;
        public int cancel;

        public _DVideoCapXEvents_HTTPUploadProgressEvent(int percent, int cancel) {
            this.percent = percent;
            this.cancel = cancel;
        }
    }

    public delegate void _DVideoCapXEvents_ConnectionClosedEventHandler(object sender, _DVideoCapXEvents_ConnectionClosedEvent e);

    public class _DVideoCapXEvents_ConnectionClosedEvent {
        public string remoteAddress;
        public int errorCode;

        public _DVideoCapXEvents_ConnectionClosedEvent(string remoteAddress, int errorCode) {
            this.remoteAddress = remoteAddress;
            this.errorCode = errorCode;
        }
    }

    /// <summary>
    /// Sink of the control's events; each callback raises the matching event on the wrapper and
    /// hands values a handler changed back to the control.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxVideoCapXEventMulticaster : _DVideoCapXEvents {

        private AxVideoCapX parent;

        public AxVideoCapXEventMulticaster(AxVideoCapX parent) {
            this.parent = parent;
        }

        public virtual void CaptureStart() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnCaptureStart(this.parent, e);
        }

        public virtual void CaptureEnd() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnCaptureEnd(this.parent, e);
        }

        public virtual void Click() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnClickEvent(this.parent, e);
        }

        public virtual void DblClick() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnDblClick(this.parent, e);
        }

        public virtual void ConnectionRequest(string fromAddress, ref int cancel) {
            _DVideoCapXEvents_ConnectionRequestEvent e = new _DVideoCapXEvents_ConnectionRequestEvent(fromAddress, cancel);
            this.parent.RaiseOnConnectionRequest(this.parent, e);
            cancel = e.cancel;
        }

        public virtual void PlayerEnd() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnPlayerEnd(this.parent, e);
        }

        public virtual void PlayerChangeState(int newState) {
            _DVideoCapXEvents_PlayerChangeStateEvent e = new _DVideoCapXEvents_PlayerChangeStateEvent(newState);
            this.parent.RaiseOnPlayerChangeState(this.parent, e);
        }

        public virtual void RecompressCompleted() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnRecompressCompleted(this.parent, e);
        }

        public virtual void MouseDown(short button, short shift, int x, int y) {
            _DVideoCapXEvents_MouseDownEvent e = new _DVideoCapXEvents_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
        }

        public virtual void MouseMove(short button, short shift, int x, int y) {
            _DVideoCapXEvents_MouseMoveEvent e = new _DVideoCapXEvents_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
        }

        public virtual void MouseUp(short button, short shift, int x, int y) {
            _DVideoCapXEvents_MouseUpEvent e = new _DVideoCapXEvents_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
        }

        public virtual void KeyDown(ref short keyCode, short shift) {
            _DVideoCapXEvents_KeyDownEvent e = new _DVideoCapXEvents_KeyDownEvent(keyCode, shift);
            this.parent.RaiseOnKeyDownEvent(this.parent, e);
            keyCode = e.keyCode;
        }

        public virtual void KeyPress(ref short keyAscii) {
            _DVideoCapXEvents_KeyPressEvent e = new _DVideoCapXEvents_KeyPressEvent(keyAscii);
            this.parent.RaiseOnKeyPressEvent(this.parent, e);
            keyAscii = e.keyAscii;
        }

        public virtual void KeyUp(ref short keyCode, short shift) {
            _DVideoCapXEvents_KeyUpEvent e = new _DVideoCapXEvents_KeyUpEvent(keyCode, shift);
            this.parent.RaiseOnKeyUpEvent(this.parent, e);
            keyCode = e.keyCode;
        }

        public virtual void FullscreenLost() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnFullscreenLost(this.parent, e);
        }

        public virtual void RecompressProgress(int nPercent, ref int cancel) {
            _DVideoCapXEvents_RecompressProgressEvent e = new _DVideoCapXEvents_RecompressProgressEvent(nPercent, cancel);
            this.parent.RaiseOnRecompressProgress(this.parent, e);
            cancel = e.cancel;
        }

        public virtual void CaptureReady() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnCaptureReady(this.parent, e);
        }

        public virtual void DeviceLost() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnDeviceLost(this.parent, e);
        }

        public virtual void NewFrame() {
            EventArgs e = new EventArgs();
            this.parent.RaiseOnNewFrame(this.parent, e);
        }

        public virtual void OnStatus(int status, int hr) {
            _DVideoCapXEvents_OnStatusEvent e = new _DVideoCapXEvents_OnStatusEvent(status, hr);
            this.parent.RaiseOnOnStatus(this.parent, e);
        }

        public virtual void HTTPUploadProgress(int percent, ref int cancel) {
            _DVideoCapXEvents_HTTPUploadProgressEvent e = new _DVideoCapXEvents_HTTPUploadProgressEvent(percent, cancel);
            this.parent.RaiseOnHTTPUploadProgress(this.parent, e);
            cancel = e.cancel;
        }

        public virtual void ConnectionClosed(string remoteAddress, int errorCode) {
            _DVideoCapXEvents_ConnectionClosedEvent e = new _DVideoCapXEvents_ConnectionClosedEvent(remoteAddress, errorCode);
            this.parent.RaiseOnConnectionClosed(this.parent, e);
        }
    }
}
