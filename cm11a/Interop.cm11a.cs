namespace cm11a
{
    using System;
    using System.Runtime.InteropServices;

    // Declarations of the CM11A type library, as far as Axcm11a (190) and
    // __controlcm_EventProvider use them.

    /// <summary>
    /// Dispatch interface of the CM11A control, with the members the Axcontrolcm wrapper calls.
    /// </summary>
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _controlcm
    {
        [DispId(1745027072)]
        short comport { get; set; }

        short SendRetryCount { get; }

        string EventName { get; }

        string GetEvent(ref int timeout);

        short ExecWait(ref string housecode, ref string devicecode, ref short command, ref short brightness, ref short data1, ref short data2);

        void Exec(ref string housecode, ref string devicecode, ref short command, ref short brightness, ref short data1, ref short data2);

        short Init();

        object ClearMem();
    }

    /// <summary>
    /// Event interface of the CM11A control (the connection point __controlcm_EventProvider looks up).
    /// </summary>
    [ComImport]
    [Guid("65455C5A-0025-11D3-BB04-006097C0E8C9")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __controlcm
    {
        void X10Event(ref string devices, ref string housecode, ref short command, ref string extra, ref string data2);

        void X10SingleEvent(ref string devices, ref string housecode, ref short command, ref string extra, ref string data2);
    }

    public delegate void __controlcm_X10EventEventHandler(ref string devices, ref string housecode, ref short command, ref string extra, ref string data2);

    public delegate void __controlcm_X10SingleEventEventHandler(ref string devices, ref string housecode, ref short command, ref string extra, ref string data2);

    /// <summary>
    /// Managed events of the __controlcm connection point.
    /// </summary>
    [ComVisible(false)]
    public interface __controlcm_Event
    {
        event __controlcm_X10EventEventHandler X10Event;

        event __controlcm_X10SingleEventEventHandler X10SingleEvent;
    }

    /// <summary>
    /// One sink per attached handler; forwards the control's call to the delegate set on it.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __controlcm_SinkHelper : __controlcm
    {
        public __controlcm_X10EventEventHandler m_X10EventDelegate;
        public __controlcm_X10SingleEventEventHandler m_X10SingleEventDelegate;
        public int m_dwCookie;

        public void X10Event(ref string devices, ref string housecode, ref short command, ref string extra, ref string data2)
        {
            if (m_X10EventDelegate != null)
            {
                m_X10EventDelegate(ref devices, ref housecode, ref command, ref extra, ref data2);
            }
        }

        public void X10SingleEvent(ref string devices, ref string housecode, ref short command, ref string extra, ref string data2)
        {
            if (m_X10SingleEventDelegate != null)
            {
                m_X10SingleEventDelegate(ref devices, ref housecode, ref command, ref extra, ref data2);
            }
        }
    }

    /// <summary>
    /// The interface events of the provider, over its add_/remove_ methods.
    /// </summary>
    internal sealed partial class __controlcm_EventProvider
    {
        event __controlcm_X10EventEventHandler __controlcm_Event.X10Event
        {
            add { add_X10Event(value); }
            remove { remove_X10Event(value); }
        }

        event __controlcm_X10SingleEventEventHandler __controlcm_Event.X10SingleEvent
        {
            add { add_X10SingleEvent(value); }
            remove { remove_X10SingleEvent(value); }
        }
    }
}
