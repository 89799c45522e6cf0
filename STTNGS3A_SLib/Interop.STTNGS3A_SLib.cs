/*
 * Declares managed views of native COM interfaces for phone control, status, UI, profiles,
 * security and network notifications, so .NET code can call a native component through vtable
 * slots identified by interface GUIDs. Command interfaces carry calls from managed code into the
 * component. The two notify interfaces take only [In] parameters, so data flows one way into
 * whatever object implements them, and the ComVisible(false) delegates copy their method
 * signatures for managed handlers. Every interface except the two notify interfaces declares
 * GetLastError and Terminate. No member has a body; the runtime supplies each call.
 */
namespace STTNGS3A_SLib {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport with InterfaceIsIUnknown means every call goes through the native vtable by
    /// position, not by name or dispatch ID. Reordering, inserting or removing a method in any
    /// interface here shifts every later slot and calls the wrong native function. The Guid is what
    /// the runtime passes to QueryInterface when a COM object is cast to this interface; a wrong
    /// GUID makes that cast fail with InvalidCastException.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("A4EA4802-F561-11D1-A2B2-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface INetworkNotify {
        
        /// <summary>
        /// Each call delivers one operator code and one name, together with a registration status,
        /// a bLast flag and an error code. All five are [In], so nothing flows back to the caller.
        /// The name arrives as a BSTR that the marshaler converts to a managed string. Without
        /// PreserveSig, if a managed class implements this interface, an exception it throws is
        /// returned to the native caller as a failing HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AvailableNetworksResponce([System.Runtime.InteropServices.In()] int opercode, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_REG_STATUS")] NETWORK_REG_STATUS regStatus, [System.Runtime.InteropServices.In()] bool bLast, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string operName, [System.Runtime.InteropServices.In()] int lErrorCode);
        
        /// <summary>
        /// The first six parameters match RegisterationStatusChange type for type and in the same
        /// order; only the trailing lErrorCode is extra. cellID and locatCode are signed 16-bit
        /// values ranging from -32768 to 32767, so a raw 16-bit value of 40000 would read here as
        /// -25536.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void NetworkSelectResponce([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_REG_STATUS")] NETWORK_REG_STATUS regStatus, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_SELECTION_MODE")] NETWORK_SELECTION_MODE selSMode, [System.Runtime.InteropServices.In()] short cellID, [System.Runtime.InteropServices.In()] short locatCode, [System.Runtime.InteropServices.In()] int opercode, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string operoName, [System.Runtime.InteropServices.In()] int lErrorCode);
        
        /// <summary>
        /// Nothing in this declaration bounds or scales nSignal; it crosses as a plain 32-bit int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SignalStrengthChanges([System.Runtime.InteropServices.In()] int nSignal);
        
        /// <summary>
        /// Uses the same parameter list as NetworkSelectResponce without lErrorCode, so this
        /// notification has no error argument of its own. As the fourth method, it sits in vtable
        /// slot 6, after IUnknown's three slots and the three methods above.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RegisterationStatusChange([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_REG_STATUS")] NETWORK_REG_STATUS regStatus, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_SELECTION_MODE")] NETWORK_SELECTION_MODE selSMode, [System.Runtime.InteropServices.In()] short cellID, [System.Runtime.InteropServices.In()] short locatCode, [System.Runtime.InteropServices.In()] int opercode, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string operoName);
    }
    
    /// <summary>
    /// The parameter list copies AvailableNetworksResponce exactly, including the In, BStr and
    /// ComAliasName attributes, so a method that fits one fits the other. ComVisible(false) keeps
    /// the delegate out of anything exported to COM, so it exists only on the managed side.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void INetworkNotify_AvailableNetworksResponceEventHandler([System.Runtime.InteropServices.In()] int opercode, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_REG_STATUS")] NETWORK_REG_STATUS regStatus, [System.Runtime.InteropServices.In()] bool bLast, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string operName, [System.Runtime.InteropServices.In()] int lErrorCode);
    
    /// <summary>
    /// Mirrors NetworkSelectResponce parameter for parameter. If that interface method's signature
    /// changes, this delegate has to change with it or handlers stop matching.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void INetworkNotify_NetworkSelectResponceEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_REG_STATUS")] NETWORK_REG_STATUS regStatus, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_SELECTION_MODE")] NETWORK_SELECTION_MODE selSMode, [System.Runtime.InteropServices.In()] short cellID, [System.Runtime.InteropServices.In()] short locatCode, [System.Runtime.InteropServices.In()] int opercode, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string operoName, [System.Runtime.InteropServices.In()] int lErrorCode);
    
    /// <summary>
    /// Mirrors SignalStrengthChanges with its single int and, like the other delegates, is hidden
    /// from COM.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void INetworkNotify_SignalStrengthChangesEventHandler([System.Runtime.InteropServices.In()] int nSignal);
    
    /// <summary>
    /// Mirrors RegisterationStatusChange, so it lacks the lErrorCode that the NetworkSelectResponce
    /// delegate carries.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void INetworkNotify_RegisterationStatusChangeEventHandler([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_REG_STATUS")] NETWORK_REG_STATUS regStatus, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.NETWORK_SELECTION_MODE")] NETWORK_SELECTION_MODE selSMode, [System.Runtime.InteropServices.In()] short cellID, [System.Runtime.InteropServices.In()] short locatCode, [System.Runtime.InteropServices.In()] int opercode, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string operoName);
    
    /// <summary>
    /// No method in this document uses PreserveSig. A failing HRESULT from any call is therefore
    /// thrown as an exception, success codes other than S_OK are discarded, and a native [out,
    /// retval] parameter appears as the C# return value. GetLastError is a separate call that
    /// yields an EltenorAdapterError.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("74B94030-E8CC-11D1-A295-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IPhoneCapability {
        
        /// <summary>
        /// Returns the adapter's last error as EltenorAdapterError rather than through an HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();
        
        /// <summary>
        /// Terminate and StartListeningPhoneInfoEvents take no arguments and return nothing, so
        /// their only output is an exception on a failing HRESULT. The three methods of this
        /// interface occupy slots 3, 4 and 5 in exactly this order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();
        
        /// <summary>
        /// The same method is declared on IPhoneCapability, IPhoneInfo and IPhoneStatus, but each
        /// declaration is a separate slot on a separate interface. A call through one interface
        /// reaches whatever native function sits in that interface's slot.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartListeningPhoneInfoEvents();
    }
    
    /// <summary>
    /// Its four methods fill slots 3 to 6 after IUnknown, and IPhoneControl2 repeats that exact
    /// layout, so the two must change together.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("C7157AB5-E99A-11D1-A297-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IPhoneControl {
        
        /// <summary>
        /// Takes no input and returns nothing, so the caller sees success only as the absence of an
        /// exception. Any non-failure HRESULT other than S_OK is dropped by the marshaler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RestoreFactorySettings();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClosePhone();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();
    }
    
    /// <summary>
    /// Inherits IPhoneControl but redeclares its four methods with new, first and in the same
    /// order. A ComImport interface's vtable is built only from the members it declares itself.
    /// Without the redeclarations, GetSupportedMedia would land in slot 3, where the native object
    /// expects RestoreFactorySettings. With them, the new methods occupy slots 7 to 10.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("09884E58-789D-4F72-A679-2FCF7089FEF1")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IPhoneControl2 : IPhoneControl {
        
        /// <summary>
        /// The new keyword hides the inherited member on the managed side. A call made through an
        /// IPhoneControl2 reference uses slot 3, the position RestoreFactorySettings holds in the
        /// base layout.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void RestoreFactorySettings();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void ClosePhone();
        
        /// <summary>
        /// Slot 5 keeps the base order: RestoreFactorySettings, ClosePhone, GetLastError,
        /// Terminate.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new EltenorAdapterError GetLastError();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        new void Terminate();
        
        /// <summary>
        /// [In, Out] ref sends the MediaType the caller holds to the native method and replaces it
        /// with whatever the method writes back. C# requires the variable to be assigned before the
        /// call. This is slot 7.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetSupportedMedia([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref MediaType mMedia);
        
        /// <summary>
        /// Both values are in/out, so their starting values reach the native side before the
        /// current media and port number are copied back into the caller's variables.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetCurrentMedia([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref MediaType mMedia, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plPortNumber);

        /// <summary>
        /// Passes MediaType by value and [In] only, so the caller's variable is never modified.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ChangeMedia([System.Runtime.InteropServices.In()] MediaType mMedia);
        
        /// <summary>
        /// lPortNumber is a 32-bit int, the same type GetCurrentMedia returns in plPortNumber, so a
        /// value read there can be passed here without conversion.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ChangePort([System.Runtime.InteropServices.In()] int lPortNumber);
    }
    
    /// <summary>
    /// get_DeviceStatus sits between GetLastError and Terminate here. IPhoneInfo's slot order
    /// therefore differs from IPhoneCapability's, even though three method names are shared.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("A610B400-E596-11D1-A292-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IPhoneInfo {
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();
        
        /// <summary>
        /// Unlike most getters here, the value comes back through an out parameter and the method
        /// returns void, so callers need a local DevNotifyOpt. Out means nothing is sent in; the
        /// marshaler only copies the result back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void get_DeviceStatus(out DevNotifyOpt pVal);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();
        
        /// <summary>
        /// Last slot, slot 6, after GetLastError, get_DeviceStatus and Terminate.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartListeningPhoneInfoEvents();
    }
    
    /// <summary>
    /// Like INetworkNotify, it has only [In] parameters and no GetLastError or Terminate, which
    /// sets it apart from the command interfaces. Its two methods match the two delegates that
    /// follow.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("74B94031-E8CC-11D1-A295-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IPhoneInfoNotify {
        
        /// <summary>
        /// DevNotifyOpt is the same type that get_DeviceStatus yields, so a value from this
        /// notification and one read from IPhoneInfo can be compared directly.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DeviceNotify([System.Runtime.InteropServices.In()] DevNotifyOpt val);

        /// <summary>
        /// No range for bLevel is fixed here. bCharging crosses as a VARIANT_BOOL, the COM interop
        /// default for bool, where true is -1 and false is 0.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void BatteryNotify([System.Runtime.InteropServices.In()] int bLevel, [System.Runtime.InteropServices.In()] bool bCharging);
    }
    
    /// <summary>
    /// Mirrors BatteryNotify and is kept managed-only by ComVisible(false).
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IPhoneInfoNotify_BatteryNotifyEventHandler([System.Runtime.InteropServices.In()] int bLevel, [System.Runtime.InteropServices.In()] bool bCharging);
    
    /// <summary>
    /// Mirrors DeviceNotify. The order in which delegates are declared has no effect, unlike the
    /// order of methods in the interfaces.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IPhoneInfoNotify_DeviceNotifyEventHandler([System.Runtime.InteropServices.In()] DevNotifyOpt val);
    
    /// <summary>
    /// Declares the same three methods, in the same order, as IPhoneCapability but under its own
    /// GUID. The interface a caller casts to decides which QueryInterface succeeds and which vtable
    /// is used.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("D40EB3F0-E5A3-11D1-A292-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IPhoneStatus {
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StartListeningPhoneInfoEvents();
    }
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("DEE6B971-EB21-11D1-A29D-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IPhoneUI {
        
        /// <summary>
        /// The short is the native [out, retval] value surfaced as the return, while the setter
        /// below takes a ref short instead of a plain value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short get_WelcomeLogo();
        
        /// <summary>
        /// Passes the short by reference, so the native method receives the address of the caller's
        /// variable rather than a copy of its value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_WelcomeLogo([System.Runtime.InteropServices.In()] ref short pPic);
        
        /// <summary>
        /// index is the only input. OpCode, picLen and pPic are all out, so none of the caller's
        /// starting values are sent and all three are set by the native call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetOperatorLogo([System.Runtime.InteropServices.In()] int index, out int OpCode, out int picLen, out short pPic);
        
        /// <summary>
        /// Takes the same index, OpCode, picLen and pPic as GetOperatorLogo, in the same order, but
        /// all as inputs, with pPic again passed by reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetOperatorLogo([System.Runtime.InteropServices.In()] int index, [System.Runtime.InteropServices.In()] int OpCode, [System.Runtime.InteropServices.In()] int picLen, [System.Runtime.InteropServices.In()] ref short pPic);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();
    }
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("BA24DF30-E99C-11D1-A297-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IProfile {
        
        /// <summary>
        /// Every accessor in this interface takes selID first. Getters return their value through
        /// the retval mapping, and setters take the value as the last argument. Each get_/set_ pair
        /// fills two adjacent slots, getter first, starting at slot 3.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short get_RingingTone([System.Runtime.InteropServices.In()] int selID);
        
        /// <summary>
        /// pVal is an input here despite its name and is written after selID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_RingingTone([System.Runtime.InteropServices.In()] int selID, [System.Runtime.InteropServices.In()] short pVal);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short get_RingingVolume([System.Runtime.InteropServices.In()] int selID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_RingingVolume([System.Runtime.InteropServices.In()] int selID, [System.Runtime.InteropServices.In()] short pVal);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short get_KeypadTones([System.Runtime.InteropServices.In()] int selID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_KeypadTones([System.Runtime.InteropServices.In()] int selID, [System.Runtime.InteropServices.In()] short pVal);
        
        /// <summary>
        /// Bool values in these accessors cross as VARIANT_BOOL, the COM interop default.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool get_WarningTonesOn([System.Runtime.InteropServices.In()] int selID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_WarningTonesOn([System.Runtime.InteropServices.In()] int selID, [System.Runtime.InteropServices.In()] bool pVal);

        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short get_MessageAlertTone([System.Runtime.InteropServices.In()] int selID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_MessageAlertTone([System.Runtime.InteropServices.In()] int selID, [System.Runtime.InteropServices.In()] short pVal);
        
        /// <summary>
        /// The name comes back as a BSTR that the marshaler converts to a managed string and frees.
        /// Its length arrives separately in pValLen, which is set by the native side and not
        /// computed from the returned string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string get_Name([System.Runtime.InteropServices.In()] int selID, out int pValLen);
        
        /// <summary>
        /// Takes no length, only the string. The marshaler allocates a BSTR from it for the call
        /// and frees it afterward, and a null string is sent as a null BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_Name([System.Runtime.InteropServices.In()] int selID, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string p1);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool get_Lights([System.Runtime.InteropServices.In()] int selID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_Lights([System.Runtime.InteropServices.In()] int selID, [System.Runtime.InteropServices.In()] bool pVal);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool get_AutomaticAnswer([System.Runtime.InteropServices.In()] int selID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_AutomaticAnswer([System.Runtime.InteropServices.In()] int selID, [System.Runtime.InteropServices.In()] bool pVal);
        
        /// <summary>
        /// Follows the same short-valued, selID-first pattern as the tone accessors.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        short get_ProfilesCallerG([System.Runtime.InteropServices.In()] int selID);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_ProfilesCallerG([System.Runtime.InteropServices.In()] int selID, [System.Runtime.InteropServices.In()] short pVal);
        
        /// <summary>
        /// Nine get_/set_ pairs fill slots 3 to 20, so GetLastError is slot 21 and Terminate is
        /// slot 22.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();
    }
    
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("16AF4D11-F15C-11D1-A2AC-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface ISecurity {
        
        /// <summary>
        /// Takes a PASSWORD_TYPE and two BSTR strings, all [In]. Passing null for either string
        /// sends a null BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EnterPw([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.PASSWORD_TYPE")] PASSWORD_TYPE type, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pwCode, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string newPIN);
        
        /// <summary>
        /// Returns a PASSWORD_TYPE, the same enum EnterPw and ChangePw take, through the retval
        /// mapping.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.PASSWORD_TYPE")]
        PASSWORD_TYPE GetPwStatus();
        
        /// <summary>
        /// These parameters lack the [In] attribute that neighbouring methods carry. By-value enum
        /// and string parameters already default to in, so marshaling is the same.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ChangePw([System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.PASSWORD_TYPE")] PASSWORD_TYPE type, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string oldPw, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string newPw);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();
    }
    
    /// <summary>
    /// Every method here except BarringPwChange, GetLastError and Terminate also reports an integer
    /// through out mpapiError. Those calls can signal trouble in two ways: an exception from the
    /// HRESULT, and the returned mpapiError value.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.GuidAttribute("0FA44D51-F15D-11D1-A2AC-0060977D8743")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface ISecurityNetwork {
        
        /// <summary>
        /// SetCallBarring and ReSetCallBarring share an identical parameter list, so only the
        /// method called tells the native side which one was meant. They occupy slots 3 and 4.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetCallBarring([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SERVICE_ACTIVATION_CODE")] MPAPI3_SERVICE_ACTIVATION_CODE barr, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pass, out int mpapiError);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReSetCallBarring([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SERVICE_ACTIVATION_CODE")] MPAPI3_SERVICE_ACTIVATION_CODE barr, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string pass, out int mpapiError);
        
        /// <summary>
        /// Has no mpapiError out parameter, unlike its neighbours, so an exception from a failing
        /// HRESULT is its only direct error signal. All three strings are [In] BSTRs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void BarringPwChange([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string oldPw, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string newPw, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string checkPw);
        
        /// <summary>
        /// barrCode is the only input. pnbarrBCS, serv and mpapiError are all out, and the
        /// ComAliasName on serv describes the value written back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetCallBarringAll([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SERVICE_CODE")] MPAPI3_SERVICE_CODE barrCode, out int pnbarrBCS, [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] out MPAPI3_SS_BASIC_SERVICE serv, out int mpapiError);
        
        /// <summary>
        /// barr here is an MPAPI3_SERVICE_CODE, not the MPAPI3_SERVICE_ACTIVATION_CODE that
        /// SetCallBarring takes, so values of one type cannot be passed to the other without
        /// conversion. The status comes back as an int and the option as an MPAPI3_CLI_OPTION.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetCallBarringSingle([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SERVICE_CODE")] MPAPI3_SERVICE_CODE barr, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, out int pbarrStatus, [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_CLI_OPTION")] out MPAPI3_CLI_OPTION pbarrOption, out int mpapiError);
        
        /// <summary>
        /// No is sent as a BSTR and replytime as a by-value int, and the result code is returned
        /// through mpapiError.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetCallForward([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_CF_TYPE")] MPAPI3_SS_CF_TYPE forward, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string No, [System.Runtime.InteropServices.In()] int replytime, out int mpapiError);
        
        /// <summary>
        /// forwardInfos and mpapiError are out-only, while arrayStatus, arrayBSTR, arrayNoReplys
        /// and ServiceInforeplytime are [In, Out] single values whose starting values are sent in
        /// and then replaced. arrayBSTR's initial string is marshaled to a BSTR, and the string
        /// that comes back is converted to a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetCallForward([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_CF_TYPE")] MPAPI3_SS_CF_TYPE forward, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE BCode, out int forwardInfos, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int arrayStatus, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string arrayBSTR, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int arrayNoReplys, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] ref MPAPI3_SS_BASIC_SERVICE ServiceInforeplytime, out int mpapiError);
        
        /// <summary>
        /// Takes serv before forward, the reverse of SetCallForward and GetCallForward. Because the
        /// two are distinct enum types, swapping them is a compile error rather than a silent
        /// mix-up.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void EmptyCallForward([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_BASIC_SERVICE")] MPAPI3_SS_BASIC_SERVICE serv, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.ComAliasName("STTNGS3A_SLib.MPAPI3_SS_CF_TYPE")] MPAPI3_SS_CF_TYPE forward, out int mpapiError);
        
        /// <summary>
        /// The eight methods above fill slots 3 to 10, so GetLastError is slot 11 and Terminate is
        /// slot 12.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        EltenorAdapterError GetLastError();
    
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Terminate();
    }
}
