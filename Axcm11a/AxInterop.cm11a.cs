/*
 * Hosts a COM ActiveX control inside Windows Forms by deriving from AxHost, forwarding one
 * property and several methods to the control's _controlcm interface and passing its two events on
 * to .NET handlers. AttachInterfaces stores the interface in ocx, and CreateSink connects a
 * listener to the __controlcm connection point, so calls and events can flow. Until ocx is set,
 * every forwarding member throws InvalidActiveXStateException. The shorter overloads of GetEvent,
 * ExecWait and Exec fill the missing arguments with zeros and call the COM method through
 * reflection, then copy any by-ref results back to the caller. The two event-argument classes hold
 * the five values handed to handlers.
 */
namespace Axcm11a
{
    using System;
    using System.ComponentModel;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using cm11a;
    
    
    /// <summary>
    /// This class contains the wrapper code for cm11a ActiveX Control 
    /// It wraps the original interface on top of a Windows Forms AxHost control
    /// </summary>
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.ComponentModel.DefaultEventAttribute("X10Event")]
    [System.Windows.Forms.AxHost.ClsidAttribute("{2f1818fa-bfaa-11d2-bac4-006097c0e8c9}")]
    public class Axcontrolcm : System.Windows.Forms.AxHost
    {
        
        /// <summary>
        /// Typed COM interface of the hosted control; it stays null until AttachInterfaces
        /// succeeds, and each member checks it before forwarding.
        /// </summary>
        private cm11a._controlcm ocx;
        /// <summary>
        /// Sink object built in CreateSink and given this control; it is kept in a field so it
        /// stays alive for as long as the connection is open.
        /// </summary>
        private AxcontrolcmEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle on the event connection; DetachSink uses it to disconnect, so CreateSink must
        /// have run for the disconnect to take effect.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegates for the two public events; handlers are combined here and invoked by
        /// the internal Raise methods.
        /// </summary>
        private __controlcm_X10EventEventHandler _onX10Event;
        private __controlcm_X10SingleEventEventHandler _onX10SingleEvent;

        /// <summary>
        /// The class id passed to AxHost matches the one in ClsidAttribute; AxHost uses it to
        /// create the COM object.
        /// </summary>
        public Axcontrolcm() : 
                base("2f1818fa-bfaa-11d2-bac4-006097c0e8c9")
        {
        }
        
        /// <summary>
        /// Dispatch id of the COM property, kept as it is; Hidden stops the designer from writing
        /// this value into form code, where it would be read before the control exists.
        /// </summary>
        [DispId(1745027072)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short comport {
            get {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("comport", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.comport;
            }
            set {
                if ((ocx == null)) {
                    throw new AxHost.InvalidActiveXStateException("comport", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.comport = value;
            }
        }
        
        /// <summary>
        /// Occurs when the X10Event event fires.
        /// </summary>
        public event __controlcm_X10EventEventHandler X10Event {
            // Synchronized locks on this instance, so handlers added or removed from different
            // threads at once are not lost.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onX10Event += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onX10Event -= value;
            }
        }
        
        /// <summary>
        /// Occurs when the X10SingleEvent event fires.
        /// </summary>
        public event __controlcm_X10SingleEventEventHandler X10SingleEvent {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add {
                this._onX10SingleEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove {
                this._onX10SingleEvent -= value;
            }
        }
        
        /// <summary>
        /// Reads a COM property through a get_ method rather than a .NET property, with the same
        /// null guard as the others.
        /// </summary>
        public virtual short get_SendRetryCount() {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("get_SendRetryCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short returnValue = ocx.SendRetryCount;
            return returnValue;
        }
        
        public virtual string get_EventName() {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("get_EventName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = ocx.EventName;
            return returnValue;
        }
        
        public virtual string GetEvent() {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetEvent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The COM method takes one by-ref argument, so a one-slot array is built and a timeout
            // of 0 is passed; any value the call writes back stays in the array and is not
            // returned.
            object[] paramsArray = new object[1];
            paramsArray[0] = 0;
            	Type type    = typeof(cm11a._controlcm);
            	// Looks the method up by name on the interface type and invokes it on ocx, which
            	// lets the argument be passed without a local ref variable.
            	MethodInfo mi   = type.GetMethod("GetEvent");
            	return((string)mi.Invoke(this.ocx, paramsArray));
        }
        
        /// <summary>
        /// Forwards to the COM call directly; the caller's timeout is passed by reference, so any
        /// value the control writes back reaches the caller.
        /// </summary>
        public virtual string GetEvent(ref int timeout) {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetEvent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            string returnValue = ocx.GetEvent(ref timeout);
            return returnValue;
        }
        
        public virtual short ExecWait(ref string housecode, ref string devicecode, ref short command) {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ExecWait", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Builds all six arguments the COM method expects: the caller's three values, then
            // brightness, data1 and data2 set to zero.
            object[] paramsArray = new object[6];
            paramsArray[0] = housecode;
            paramsArray[1] = devicecode;
            paramsArray[2] = command;
            // The zeros are boxed as short so their types match the method's short parameters;
            // boxed int values would not match and Invoke would throw.
            paramsArray[3] = ((short)(0));
            paramsArray[4] = ((short)(0));
            paramsArray[5] = ((short)(0));
            	Type type    = typeof(cm11a._controlcm);
            	MethodInfo mi   = type.GetMethod("ExecWait");
            	// Invoke writes by-ref outputs back into paramsArray rather than into the caller's
            	// variables.
            	short result    = (short)mi.Invoke(this.ocx, paramsArray);     
            // Copies the first three slots back so the ref parameters carry whatever the control
            // returned; the last three outputs are dropped.
            housecode = ((string)(paramsArray[0]));
            devicecode = ((string)(paramsArray[1]));
            command = ((short)(paramsArray[2]));
            return result;
        }
        
        /// <summary>
        /// Full form: all six ref arguments go straight to the COM method, so every output reaches
        /// the caller.
        /// </summary>
        public virtual short ExecWait(ref string housecode, ref string devicecode, ref short command, ref short brightness, ref short data1, ref short data2) {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ExecWait", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short returnValue = ocx.ExecWait(ref housecode, ref devicecode, ref command, ref brightness, ref data1, ref data2);
            return returnValue;
        }
        
        public virtual void Exec(ref string housecode, ref string devicecode, ref short command) {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Exec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Same argument packing as the three-argument ExecWait: slots 3 to 5 get zeros of type
            // short.
            object[] paramsArray = new object[6];
            paramsArray[0] = housecode;
            paramsArray[1] = devicecode;
            paramsArray[2] = command;
            paramsArray[3] = ((short)(0));
            paramsArray[4] = ((short)(0));
            paramsArray[5] = ((short)(0));
            	Type type    = typeof(cm11a._controlcm);
            	MethodInfo mi   = type.GetMethod("Exec");
            	mi.Invoke(this.ocx, paramsArray);
            // Copies by-ref results back from the array after Invoke, since reflection does not
            // update the caller's variables.
            housecode = ((string)(paramsArray[0]));
            devicecode = ((string)(paramsArray[1]));
            command = ((short)(paramsArray[2]));
        }
        
        /// <summary>
        /// Six-argument form forwards directly, with no reflection, and returns nothing.
        /// </summary>
        public virtual void Exec(ref string housecode, ref string devicecode, ref short command, ref short brightness, ref short data1, ref short data2) {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Exec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Exec(ref housecode, ref devicecode, ref command, ref brightness, ref data1, ref data2);
        }
        
        /// <summary>
        /// Returns the control's result code unchanged; this wrapper does not interpret it.
        /// </summary>
        public virtual short Init() {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("Init", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            short returnValue = ocx.Init();
            return returnValue;
        }
        
        /// <summary>
        /// The COM call returns a plain object, which is passed through without conversion.
        /// </summary>
        public virtual object ClearMem() {
            if ((ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("ClearMem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object returnValue = ocx.ClearMem();
            return returnValue;
        }
        
        /// <summary>
        /// Creates the connection point between the CM11A control and the ActiveX control.
        /// </summary>
        protected override void CreateSink() {
            try {
                // The sink is created first because the connection-point cookie needs it as the
                // object that receives the events.
                eventMulticaster = new AxcontrolcmEventMulticaster(this);
                // Connects the sink to ocx for the __controlcm event interface; if this throws,
                // the exception is dropped and cookie stays unset, so no events arrive.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(cm11a.__controlcm));
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void DetachSink() {
            try {
                // If CreateSink failed and cookie is null, the resulting exception is caught here
                // and detaching does nothing.
                cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        protected override void AttachInterfaces() {
            try {
                // GetOcx returns the created COM object, and the cast to _controlcm makes it
                // usable by the typed calls; if the cast fails, ocx stays null and later calls
                // throw InvalidActiveXStateException.
                ocx = ((cm11a._controlcm)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }

				/// <summary>
				/// Internal, so only code in this assembly can fire the public X10Event; the sender
				/// and arguments are passed through unchanged.
				/// </summary>
				internal void RaiseOnX10Event(object sender, __controlcm_X10EventEvent e)
				{
					// With no handler attached the delegate is null, and the event is skipped
					// rather than invoked.
					if (_onX10Event != null)
					{
						_onX10Event(sender, e);
					}
				}

				/// <summary>
				/// Same pattern for X10SingleEvent: passes sender and arguments to the handlers and
				/// does nothing when none is attached.
				/// </summary>
				internal void RaiseOnX10SingleEvent(object sender, __controlcm_X10SingleEventEvent e)
				{
					if (_onX10SingleEvent != null)
					{
						_onX10SingleEvent(sender, e);
					}
				}
    }
    
		/// <summary>
		/// Event delegate for X10Event event.
		/// </summary>
public delegate void __controlcm_X10EventEventHandler(object sender, __controlcm_X10EventEvent e);

		/// <summary>
		/// X10Event Event source.
		/// </summary>
public class __controlcm_X10EventEvent {
    
            public string devices;
    public string housecode;
    public short command;
    public string extra;
    public string data2;
    /// <summary>
    /// Copies the five values into public fields in parameter order, so handlers read them
    /// directly; command is the only numeric one.
    /// </summary>
    public __controlcm_X10EventEvent(string devices, string housecode, short command, string extra, string data2) {
      this.devices = devices;
      this.housecode = housecode;
      this.command = command;
      this.extra = extra;
      this.data2 = data2;
    }
  }
  
  /// <summary>
  /// Event delegate for X10SingleEvent event.
  /// </summary>
public delegate void __controlcm_X10SingleEventEventHandler(object sender, __controlcm_X10SingleEventEvent e);
  
  /// <summary>
  /// X10SingleEvent Event source.
  /// </summary>
	public class __controlcm_X10SingleEventEvent {
    
            public string devices;
    public string housecode;
    public short command;
    public string extra;
    public string data2;
    /// <summary>
    /// Same layout as __controlcm_X10EventEvent; the two classes are separate types, so each
    /// event's handler delegate has its own argument type.
    /// </summary>
    public __controlcm_X10SingleEventEvent(string devices, string housecode, short command, string extra, string data2) {
      this.devices = devices;
      this.housecode = housecode;
      this.command = command;
      this.extra = extra;
      this.data2 = data2;
    }
  }
}
