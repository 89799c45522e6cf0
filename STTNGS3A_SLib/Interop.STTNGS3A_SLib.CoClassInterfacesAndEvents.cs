// The typedef names of the type library's enums, under which the interfaces name them (see their
// ComAliasName attributes), for the enums tlbimp emitted under their MIDL names: the members show
// which is which.
global using NETWORK_REG_STATUS = STTNGS3A_SLib.__MIDL___MIDL_itf_Sttngs3A_0214_0001;
global using NETWORK_SELECTION_MODE = STTNGS3A_SLib.__MIDL___MIDL_itf_Sttngs3A_0214_0002;
global using PASSWORD_TYPE = STTNGS3A_SLib.__MIDL___MIDL_itf_Sttngs3A_0216_0003;
global using MPAPI3_SERVICE_CODE = STTNGS3A_SLib.__MIDL___MIDL_itf_Sttngs3A_0217_0001;
global using MPAPI3_SERVICE_ACTIVATION_CODE = STTNGS3A_SLib.__MIDL___MIDL_itf_Sttngs3A_0217_0002;
global using MPAPI3_SS_CF_TYPE = STTNGS3A_SLib.__MIDL___MIDL_itf_Sttngs3A_0217_0003;
global using MPAPI3_SS_BASIC_SERVICE = STTNGS3A_SLib.__MIDL___MIDL_itf_Sttngs3A_0217_0004;
global using MPAPI3_CLI_OPTION = STTNGS3A_SLib.__MIDL___MIDL_itf_Sttngs3A_0217_0005;

namespace STTNGS3A_SLib
{
    using System.Runtime.InteropServices;

    // Declarations of the STTNGS3A suite type library, as far as this library's own classes use
    // them: the CoClass interfaces, the tone and phone-security interfaces, the managed events of
    // the notify connection points, and MediaType, whose values are unknown (declared empty).

    /// <summary>
    /// CoClass interface of the phone information suite.
    /// </summary>
    [ComImport]
    [Guid("A610B400-E596-11D1-A292-0060977D8743")]
    [CoClass(typeof(PhoneInfo_Suite3Class))]
    public interface PhoneInfo_Suite3 : IPhoneInfo, IPhoneInfoNotify_Event
    {
    }

    /// <summary>
    /// CoClass interface of the phone control suite.
    /// </summary>
    [ComImport]
    [Guid("C7157AB5-E99A-11D1-A297-0060977D8743")]
    [CoClass(typeof(PhoneControl_Suite3Class))]
    public interface PhoneControl_Suite3 : IPhoneControl
    {
    }

    /// <summary>
    /// CoClass interface of the security suite.
    /// </summary>
    [ComImport]
    [Guid("16AF4D11-F15C-11D1-A2AC-0060977D8743")]
    [CoClass(typeof(Security_Suite3Class))]
    public interface Security_Suite3 : ISecurity
    {
    }

    /// <summary>
    /// Phone security settings of the security suite.
    /// </summary>
    public interface ISecurityPhone
    {
        EltenorAdapterError GetLastError();

        void Terminate();
    }

    /// <summary>
    /// A tone built byte by byte (ToneClass).
    /// </summary>
    public interface ITone
    {
        void SetByte([In] short nIndex, [In] short nByte);

        short GetByte([In] short nIndex);
    }

    /// <summary>
    /// CoClass interface of a tone.
    /// </summary>
    public interface Tone : ITone
    {
    }

    public enum MediaType
    {
    }

    /// <summary>
    /// Managed events of the IPhoneInfoNotify connection point.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(IPhoneInfoNotify), typeof(IPhoneInfoNotify_EventProvider))]
    public interface IPhoneInfoNotify_Event
    {
        event IPhoneInfoNotify_DeviceNotifyEventHandler DeviceNotify;

        event IPhoneInfoNotify_BatteryNotifyEventHandler BatteryNotify;
    }

    /// <summary>
    /// Managed events of the INetworkNotify connection point.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(INetworkNotify), typeof(INetworkNotify_EventProvider))]
    public interface INetworkNotify_Event
    {
        event INetworkNotify_AvailableNetworksResponceEventHandler AvailableNetworksResponce;

        event INetworkNotify_NetworkSelectResponceEventHandler NetworkSelectResponce;

        event INetworkNotify_SignalStrengthChangesEventHandler SignalStrengthChanges;

        event INetworkNotify_RegisterationStatusChangeEventHandler RegisterationStatusChange;
    }

    /// <summary>
    /// Managed events of the IAOCNotify connection point.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(IAOCNotify), typeof(IAOCNotify_EventProvider))]
    public interface IAOCNotify_Event
    {
        event IAOCNotify_IntervalSetEventHandler IntervalSet;
    }

    /// <summary>
    /// The events of the phone information suite; the runtime supplies them from the connection
    /// point, like its extern methods.
    /// </summary>
    public partial class PhoneInfo_Suite3Class
    {
        public virtual extern event IPhoneInfoNotify_DeviceNotifyEventHandler DeviceNotify;

        public virtual extern event IPhoneInfoNotify_BatteryNotifyEventHandler BatteryNotify;
    }

    /// <summary>
    /// The interface events of the provider, over its add_/remove_ methods.
    /// </summary>
    internal sealed partial class IPhoneInfoNotify_EventProvider
    {
        event IPhoneInfoNotify_DeviceNotifyEventHandler IPhoneInfoNotify_Event.DeviceNotify
        {
            add { add_DeviceNotify(value); }
            remove { remove_DeviceNotify(value); }
        }

        event IPhoneInfoNotify_BatteryNotifyEventHandler IPhoneInfoNotify_Event.BatteryNotify
        {
            add { add_BatteryNotify(value); }
            remove { remove_BatteryNotify(value); }
        }
    }

    /// <summary>
    /// The interface events of the provider, over its add_/remove_ methods.
    /// </summary>
    internal sealed partial class INetworkNotify_EventProvider
    {
        event INetworkNotify_AvailableNetworksResponceEventHandler INetworkNotify_Event.AvailableNetworksResponce
        {
            add { add_AvailableNetworksResponce(value); }
            remove { remove_AvailableNetworksResponce(value); }
        }

        event INetworkNotify_NetworkSelectResponceEventHandler INetworkNotify_Event.NetworkSelectResponce
        {
            add { add_NetworkSelectResponce(value); }
            remove { remove_NetworkSelectResponce(value); }
        }

        event INetworkNotify_SignalStrengthChangesEventHandler INetworkNotify_Event.SignalStrengthChanges
        {
            add { add_SignalStrengthChanges(value); }
            remove { remove_SignalStrengthChanges(value); }
        }

        event INetworkNotify_RegisterationStatusChangeEventHandler INetworkNotify_Event.RegisterationStatusChange
        {
            add { add_RegisterationStatusChange(value); }
            remove { remove_RegisterationStatusChange(value); }
        }
    }

    /// <summary>
    /// The interface events of the provider, over its add_/remove_ methods.
    /// </summary>
    internal sealed partial class IAOCNotify_EventProvider
    {
        event IAOCNotify_IntervalSetEventHandler IAOCNotify_Event.IntervalSet
        {
            add { add_IntervalSet(value); }
            remove { remove_IntervalSet(value); }
        }
    }
}
