/*
 * Forwards the cm11a control's event calls to the owning Axcontrolcm: each method wraps its
 * arguments in an event object, raises it on the parent, then copies the fields back into the
 * by-reference parameters.
 */
using System.Runtime.InteropServices;

namespace Axcm11a
{
    /// <summary>
    /// With ClassInterfaceType.None, COM sees only the implemented __controlcm interface and no
    /// generated class interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxcontrolcmEventMulticaster : cm11a.__controlcm
    {
        public AxcontrolcmEventMulticaster(Axcontrolcm parent)
        {
            this.parent = parent;
        }
        
        public virtual void X10Event(ref string devices, ref string housecode, ref short command, ref string extra, ref string data2)
        {
            __controlcm_X10EventEvent eventArg = new __controlcm_X10EventEvent(devices, housecode, command, extra, data2);
            this.parent.RaiseOnX10Event(parent, eventArg);
            // Copying back after the handlers run lets their edits to the event object reach the
            // caller through the ref parameters.
            devices = eventArg.devices;
            housecode = eventArg.housecode;
            command = eventArg.command;
            extra = eventArg.extra;
            data2 = eventArg.data2;
        }
        
        public virtual void X10SingleEvent(ref string devices, ref string housecode, ref short command, ref string extra, ref string data2)
        {
            __controlcm_X10SingleEventEvent eventArg = new __controlcm_X10SingleEventEvent(devices, housecode, command, extra, data2);
            this.parent.RaiseOnX10SingleEvent(parent, eventArg);
            devices = eventArg.devices;
            housecode = eventArg.housecode;
            command = eventArg.command;
            extra = eventArg.extra;
            data2 = eventArg.data2;
        }
        
        /// <summary>
        /// Set in the constructor; every forwarded event is raised on it.
        /// </summary>
        private Axcontrolcm parent;
    }
}
