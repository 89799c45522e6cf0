/*
 * Provides the managed side of a native C++ module. It declares native routines for node and
 * terminal information, a register command client, device information, error lookup, COM variants
 * and sockets. Small helpers read fields of native objects at fixed byte offsets, and
 * pointer-level helpers do the vector, string and allocator work on native containers. Native
 * objects are reached only through raw pointers, and every accessor assumes 32-bit pointers and
 * the byte offsets written in it, so a layout change on the native side must be mirrored here. A
 * second group runs module load and unload: Initialize increments tb and records a stage message
 * in a GCHandle owned by a b.LanguageSupport, while Cleanup and DomainUnload unwind that work. The
 * lock and exit-list routines keep a reference-counted monitor and a growable list of encoded
 * function pointers, and InitializeLock must have created the lock before _atexit_helper can
 * register anything.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Runtime.ConstrainedExecution;
using System.Runtime.InteropServices;
using System.Security;
using System.Threading;

internal partial class Module1
{
    /// <summary>
    /// FixedAddressValueType keeps each of these statics at one address for as long as it lives, so
    /// native code can hold pointers to them. The b.Progress fields are set back to NotStarted by
    /// the Reset methods further down.
    /// </summary>
    [FixedAddressValueType]
    internal static b.Progress VtablesInitialized;
    /// <summary>
    /// DomainUnload sets this to 1 with Interlocked.Exchange, so only the first unload call that
    /// sees 0 goes on to uninitialize; any later call returns at once.
    /// </summary>
    [FixedAddressValueType]
    internal static int UninitializeStarted;
    [FixedAddressValueType]
    internal static b.Progress NativeInitialized;
    /// <summary>
    /// While this is 0, DomainUnload returns without doing anything; ResetDomainEntered sets it
    /// back to 0.
    /// </summary>
    [FixedAddressValueType]
    internal static int DomainEntered;
    [FixedAddressValueType]
    internal static b.Progress ProcessInitialized;
    [FixedAddressValueType]
    internal static bool IsDefaultDomain;
    [FixedAddressValueType]
    internal static b.Progress AppDomainInitialized;
    /// <summary>
    /// Holds an EncodePointer result, not a usable address, so it must go through DecodePointer
    /// before use. It advances 4 bytes for each entry that _atexit_helper adds.
    /// </summary>
    [FixedAddressValueType]
    internal static unsafe delegate*<void>* __onexitend_app_domain;
    /// <summary>
    /// Stores the IntPtr form of a GCHandle. GetLock treats null as meaning no lock exists, and
    /// SetLock sets it to null before installing a new object.
    /// </summary>
    [FixedAddressValueType]
    internal static unsafe void* LockHandle;
    /// <summary>
    /// Counts users of the lock. AddLockRef resets it to 0 when it creates the lock and then
    /// increments it, and RemoveLockRef calls akr once it falls back to 0.
    /// </summary>
    [FixedAddressValueType]
    internal static int LockRefCount;
    /// <summary>
    /// Capacity of the app-domain exit list, counted in 4-byte entries rather than bytes;
    /// _initatexit_app_domain starts it at 32, which matches the 128 bytes it allocates.
    /// </summary>
    [FixedAddressValueType]
    internal static uint __exit_list_size_app_domain;
    /// <summary>
    /// Encoded start of the app-domain exit list; together with __onexitend_app_domain it marks the
    /// filled range, and the same value is the block handed to Marshal.ReAllocHGlobal when the list
    /// grows.
    /// </summary>
    [FixedAddressValueType]
    internal static unsafe delegate*<void>* __onexitbegin_app_domain;

    /// <summary>
    /// Reverses EncodePointer from the same process. The exit-list begin and end pointers are
    /// stored only in encoded form, and _atexit_helper decodes them before doing any arithmetic on
    /// them.
    /// </summary>
    [DllImport("KERNEL32.dll", EntryPoint = "DecodePointer")]
    [SuppressUnmanagedCodeSecurity]
    [SecurityCritical]
    [ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
    public static extern unsafe void* DecodePointer(void* _Ptr);

    /// <summary>
    /// Encodes a pointer so it can be stored; any value stored this way has to be decoded with
    /// DecodePointer before it is dereferenced.
    /// </summary>
    [DllImport("KERNEL32.dll", EntryPoint = "EncodePointer")]
    [SuppressUnmanagedCodeSecurity]
    [SecurityCritical]
    [ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
    public static extern unsafe void* EncodePointer(void* _Ptr);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void _invalid_parameter_noinfo_noreturn();

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe uint wcslen(char* p0);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern int __CxxQueryExceptionSize();

    [DllImport("", CallingConvention = CallingConvention.StdCall, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void _CxxThrowException(void* p0, _s__ThrowInfo* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void NodeAccept(CVisitableGenericNode* p0, CGenericNodeVisitorBase* p1);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe int __CxxDetectRethrow(void* p0);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void __CxxUnregisterExceptionObject(void* p0, int p1);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe int __CxxExceptionFilter(void* p0, void* p1, int p2, void* p3);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void* __RTDynamicCast(void* p0, int p1, void* p2, void* p3, int p4);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe char* CouplerGetOrderNumber(Oblerio.NodeTerminalInformation75x.CNodeCoupler* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe char* CouplerGetDescription(Oblerio.NodeTerminalInformation75x.CNodeCoupler* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe ushort CouplerGetType(Oblerio.NodeTerminalInformation75x.CNodeCoupler* p0);

    /// <summary>
    /// Runs construction on caller-provided storage at p0 and returns the same kind of pointer; it
    /// is paired with NodeTerminalInformationDtor, which has to run before that storage is
    /// released.
    /// </summary>
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe Oblerio.NodeTerminalInformation75x.CNodeTerminalInformation* NodeTerminalInformationCtor(
      Oblerio.NodeTerminalInformation75x.CNodeTerminalInformation* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void ReadNodeInformation(
      Oblerio.NodeTerminalInformation75x.CNodeTerminalInformation* p0,
      CServiceBase* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool HasNodeInformation(Oblerio.NodeTerminalInformation75x.CNodeTerminalInformation* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe CVisitableGenericNode* GetRootNode(Oblerio.NodeTerminalInformation75x.CNodeTerminalInformation* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void NodeTerminalInformationDtor(Oblerio.NodeTerminalInformation75x.CNodeTerminalInformation* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool IsOutputTerminal(Oblerio.NodeTerminalInformation75x.CNodeDigitalTerminal* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe char* ModuleGetOrderNumber(Oblerio.NodeTerminalInformation75x.CNodeModule* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe char* ModuleGetDescription(Oblerio.NodeTerminalInformation75x.CNodeModule* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe char* ModuleGetName(Oblerio.NodeTerminalInformation75x.CNodeModule* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe ushort ModuleGetType(Oblerio.NodeTerminalInformation75x.CNodeModule* p0);

    /// <summary>
    /// The returned container is walked with ArtNumVectorBegin and ArtNumVectorEnd, which read its
    /// words at offsets 0 and 4, and stepped 156 bytes per element by the ArtNum iterator
    /// increments.
    /// </summary>
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe std.cg* ModuleGetArticleNumbers(Oblerio.NodeTerminalInformation75x.CNodeModule* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe char* ArticleNumberToString(COblerioArtNum* p0, [MarshalAs(UnmanagedType.U1)] bool p1);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void __ExceptionPtrDestroy(void* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void delete(void* p0, uint p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void delete(void* p0);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void __std_exception_copy(__std_exception_data* p0, __std_exception_data* p1);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void ThrowLengthError(sbyte* p0);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void ThrowOutOfRange(sbyte* p0);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void ThrowBadArrayLength();

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void __ExceptionPtrCopy(void* p0, void* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void* @new(uint p0);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe int __CxxRegisterExceptionObject(void* p0, void* p1);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void* memcpy(void* p0, void* p1, uint p2);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void* memmove(void* p0, void* p1, uint p2);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void DeleteArray(void* p0, uint p1);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void __std_exception_destroy(__std_exception_data* p0);

    [DllImport("", CallingConvention = CallingConvention.StdCall, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern uint GetTickCount();

    [DllImport("", CallingConvention = CallingConvention.StdCall, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void VariantInit(tagVARIANT* p0);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void* memset(void* p0, int p1, uint p2);

    [DllImport("", CallingConvention = CallingConvention.StdCall, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void* LocalFree(void* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void* NewArray(uint p0);

    /// <summary>
    /// Construction and destruction pair for a native object placed in caller storage;
    /// RegistryExDtor must run on the same pointer before the storage is freed.
    /// </summary>
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe wutils.CRegistryEx* RegistryExCtor(wutils.CRegistryEx* p0, std.ai* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void RegistryExDtor(wutils.CRegistryEx* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe uint RegistryExQueryValue(wutils.CRegistryEx* p0, std.ai* p1, std.ai* p2, uint* p3);

    [DllImport("", CallingConvention = CallingConvention.StdCall, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void Sleep(uint p0);

    [DllImport("", CallingConvention = CallingConvention.StdCall, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe int VariantCopy(tagVARIANT* p0, tagVARIANT* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void EnableTrace([MarshalAs(UnmanagedType.U1)] bool p0);

    /// <summary>
    /// Constructs the client in place over p0 using the service object p1; GetTimeout later reads
    /// the 32-bit field at offset 20 of the same object.
    /// </summary>
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe CRegCmdInterfaceClient* RegCmdInterfaceClientCtor(CRegCmdInterfaceClient* p0, CServiceBase* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void SetTimeout(CRegCmdInterfaceClient* p0, uint p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void SetRegisterRange(CRegCmdInterfaceClient* p0, ushort p1, ushort p2);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool ExecuteCommand(CRegCmdInterfaceClient* p0, uint p1, byte p2, byte* p3);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void _com_issue_error(int p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void SetFlag([MarshalAs(UnmanagedType.U1)] bool p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern bool GetFlag();

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern byte ByteOption();

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void ByteOption(byte p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool GetDeviceInfo(
      CServiceBase* p0,
      std.ai* p1,
      std.ai* p2,
      std.ai* p3,
      std.ai* p4);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool GetFirmwareVersion(CServiceBase* p0, std.ai* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool GetHardwareVersion(CServiceBase* p0, std.ai* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool GetSerialNumber(CServiceBase* p0, std.ai* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool GetDeviceName(CServiceBase* p0, std.ai* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool GetStringList(CServiceBase* p0, std.fb* p1);

    /// <summary>
    /// Standard Winsock shutdown; each successful WSAStartup call should be balanced by one call
    /// here.
    /// </summary>
    [DllImport("", CallingConvention = CallingConvention.StdCall, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern int WSACleanup();

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe CSIOService* SIOServiceCtor(CSIOService* p0, OBLERIO.IConnection* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe CTCPIPService* TCPIPServiceCtor(CTCPIPService* p0, OBLERIO.IConnection* p1);

    /// <summary>
    /// Standard Winsock start-up: p0 is the requested version word and p1 receives the
    /// implementation details; a non-zero result means the start-up failed.
    /// </summary>
    [DllImport("", CallingConvention = CallingConvention.StdCall, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe int WSAStartup(ushort p0, WSAData* p1);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static extern unsafe bool CompareText(char* p0, char* p1, int p2);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe OBLERIO.CRS232Connection* RS232ConnectionCtor(OBLERIO.CRS232Connection* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe OBLERIO.CTCPIPConnection* TCPIPConnectionCtor(OBLERIO.CTCPIPConnection* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void ConfigureConnection(
      OBLERIO.CConnectionBase* p0,
      [MarshalAs(UnmanagedType.U1)] bool p1,
      char* p2);

    /// <summary>
    /// Two constructor forms for the same object, one taking a uint as its first argument and one
    /// taking a wide string; both construct in place over p0 and return it.
    /// </summary>
    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe OBLERIO.CWBCCommErrorsLookup* ErrorsLookupCtor(OBLERIO.CWBCCommErrorsLookup* p0, uint p1, char* p2);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe OBLERIO.CWBCCommErrorsLookup* ErrorsLookupCtor(OBLERIO.CWBCCommErrorsLookup* p0, char* p1, char* p2);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe std.ai* GetErrorText(
      OBLERIO.CWBCCommErrorsLookup* p0,
      std.ai* p1,
      uint p2,
      [MarshalAs(UnmanagedType.U1)] bool p3);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe std.ai* GetErrorDescription(
      OBLERIO.CWBCCommErrorsLookup* p0,
      std.ai* p1,
      uint p2,
      [MarshalAs(UnmanagedType.U1)] bool p3);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe uint GetErrorCode(OBLERIO.CWBCCommErrorsLookup* p0);

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe void* _getFiberPtrId();

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void _cexit();

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void abort();

    [MethodImpl(MethodImplOptions.Unmanaged | MethodImplOptions.PreserveSig)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void __security_init_cookie();

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern unsafe int __FrameUnwindFilter(_EXCEPTION_POINTERS* p0);

    [DllImport("", CallingConvention = CallingConvention.Cdecl, EntryPoint = "", SetLastError = true)]
    [MethodImpl(MethodImplOptions.Unmanaged)]
    [SuppressUnmanagedCodeSecurity]
    internal static extern void terminate();

    /// <summary>
    /// Converts the UTF-16 unit count to bytes by doubling it, so _N = 5 copies 10 bytes. memcpy
    /// expects the ranges not to overlap; wmemmove is the form to use when they might.
    /// </summary>
    internal static unsafe char* wmemcpy(char* _S1, char* _S2, uint _N)
    {
      return (char*) Module1.memcpy((void*) _S1, (void*) _S2, (uint) _N * 2U);
    }

    /// <summary>
    /// Same unit-to-byte doubling as wmemcpy, but goes through memmove, so the source and
    /// destination ranges may overlap.
    /// </summary>
    internal static unsafe char* wmemmove(char* _S1, char* _S2, uint _N)
    {
      return (char*) Module1.memmove((void*) _S1, (void*) _S2, (uint) _N * 2U);
    }

    internal static unsafe void ExceptionPtrDestroy(std.exception_ptr* s)
    {
      Module1.__ExceptionPtrDestroy((void*) s);
    }

    /// <summary>
    /// Copies through the native routine into the existing s rather than building a new object,
    /// then returns s so assignments can be chained.
    /// </summary>
    [SpecialName]
    internal static unsafe std.exception_ptr* ExceptionPtrAssign(std.exception_ptr* s, std.exception_ptr* _Rhs)
    {
      Module1.__ExceptionPtrCopy((void*) s, (void*) _Rhs);
      return s;
    }

    /// <summary>
    /// Placement form: it allocates nothing and returns _Where unchanged, so _Size is ignored and
    /// the caller already owns the storage.
    /// </summary>
    internal static unsafe void* @new(uint _Size, void* _Where)
    {
      return _Where;
    }

    /// <summary>
    /// Avoids the native call for an empty string by checking the first unit for the terminator.
    /// Otherwise wcslen counts the units before the terminator, so _First must point at a
    /// terminated string.
    /// </summary>
    internal static unsafe uint CharLength(char* _First)
    {
      uint num;
      if ((int) *_First != 0)
      {
        num = Module1.wcslen(_First);
      }
      else
      {
        checked { num = (uint) 0; }
      }
      return num;
    }

    /// <summary>
    /// _Count is in UTF-16 units and is doubled to get bytes. A zero count returns _First1 without
    /// touching memory, so null or dangling pointers are tolerated only in that case.
    /// </summary>
    internal static unsafe char* CharCopy(char* _First1, char* _First2, uint _Count)
    {
      if (_Count == 0U)
        return _First1;
      return (char*) Module1.memcpy((void*) _First1, (void*) _First2, _Count * 2U);
    }

    /// <summary>
    /// Overlap-tolerant form of CharCopy: the same zero-count shortcut and the same doubling of
    /// units to bytes, but through memmove.
    /// </summary>
    internal static unsafe char* CharMove(char* _First1, char* _First2, uint _Count)
    {
      if (_Count == 0U)
        return _First1;
      return (char*) Module1.memmove((void*) _First1, (void*) _First2, _Count * 2U);
    }

    /// <summary>
    /// Copies exactly one 16-bit unit; no terminator is read or written.
    /// </summary>
    internal static unsafe void CharAssign(char* _Left, char* _Right)
    {
      *(ushort*) _Left = *(ushort*) _Right;
    }

    /// <summary>
    /// Here _Count is already in bytes because the elements are one byte wide; a zero count returns
    /// _First1 without calling memcpy.
    /// </summary>
    internal static unsafe sbyte* ByteCopy(sbyte* _First1, sbyte* _First2, uint _Count)
    {
      if (_Count == 0U)
        return _First1;
      return (sbyte*) Module1.memcpy((void*) _First1, (void*) _First2, _Count);
    }

    /// <summary>
    /// Byte-sized counterpart of CharMove, so overlapping ranges are fine.
    /// </summary>
    internal static unsafe sbyte* ByteMove(sbyte* _First1, sbyte* _First2, uint _Count)
    {
      if (_Count == 0U)
        return _First1;
      return (sbyte*) Module1.memmove((void*) _First1, (void*) _First2, _Count);
    }

    internal static unsafe void ByteAssign(sbyte* _Left, sbyte* _Right)
    {
      *_Left = *_Right;
    }

    internal static unsafe void ContainerOrphanAll(std._Container_base0* s)
    {
    }

    internal static unsafe void IteratorAdoptNone(std._Iterator_base0* s, void* A_0)
    {
    }

    /// <summary>
    /// Writes 0 into the first word of s and ignores A_0, so a copy never carries over the value
    /// the source held there; it returns s so the call can be chained.
    /// </summary>
    [SpecialName]
    internal static unsafe std._Container_base12* ContainerBaseCopy(std._Container_base12* s, std._Container_base12* A_0)
    {
      *(int*) s = 0;
      return s;
    }

    /// <summary>
    /// Copies the first word of _Parent into s only when _Parent is non-null; with a null parent, s
    /// keeps whatever it already held.
    /// </summary>
    internal static unsafe void IteratorAdopt(std._Iterator_base12* s, std._Container_base12* _Parent)
    {
      if (_Parent != null)
        *(int*) s = *(int*) _Parent;
    }

    /// <summary>
    /// Returns null for a zero count without allocating. It rejects counts whose byte size would
    /// not fit in a uint, and large requests get a 32-byte aligned block with the raw address
    /// stored just below it. Callers must release through the matching routine and not free the
    /// returned pointer directly.
    /// </summary>
    internal static unsafe void* Allocate(uint _Count, uint _Sz, [MarshalAs(UnmanagedType.U1)] bool _Try_aligned_allocation)
    {
      if (_Count == 0U)
        return null;
      // Guards the multiplication below: with _Sz = 4, any _Count above 1073741823 would overflow
      // 32 bits, so ThrowBadArrayLength is called first.
      if (uint.MaxValue / _Sz < _Count)
        Module1.ThrowBadArrayLength();
      uint size = _Count * _Sz;
      void* block;
      // The aligned path is taken only when the caller asks for it and the request is at least
      // 4096 bytes; smaller requests fall through to a plain allocation.
      if (_Try_aligned_allocation && 4096U <= size)
      {
        // The extra 35 bytes leave room to round up to a 32-byte boundary and still keep a 4-byte
        // slot below the result. If the addition wraps past uint.MaxValue, blockSize ends up not
        // greater than size and the request is rejected.
        uint blockSize = size + 35U;
        if (blockSize <= size)
          Module1.ThrowBadArrayLength();
        void* raw = Module1.@new(blockSize);
        if (raw == null)
          Module1._invalid_parameter_noinfo_noreturn();
        // Rounds up and clears the low five bits, for example raw 0x1004 + 35 = 0x1027, masked to
        // 0x1020. The raw address is then written into the 4 bytes at 0x101C, and that slot is
        // always at or above raw.
        block = (void*) ((uint) raw + 35U & 4294967264U);
        *(int*) ((nint) block - 4) = (int) raw;
      }
      else
      {
        // Below 4096 bytes, or when alignment is not requested, the block comes straight from @new
        // with no header slot.
        block = Module1.@new(size);
        if (block == null)
          Module1._invalid_parameter_noinfo_noreturn();
      }
      return block;
    }

    [SpecialName]
    internal static unsafe std.bq* TagAssign(std.bq* s, std.bq* A_0)
    {
      return s;
    }

    internal static unsafe void Visit(CGenericNodeVisitorBase* s, CVisitableGenericNode* A_0)
    {
    }

    /// <summary>
    /// These four accessors read consecutive 32-bit fields at offsets 216, 220, 224 and 228 of the
    /// native module object: input offset, input size, output offset and output size, in that
    /// order.
    /// </summary>
    internal static unsafe uint ModuleGetInputOffset(Oblerio.NodeTerminalInformation75x.CNodeModule* s)
    {
      return (uint) *(int*) ((nint) s + 216);
    }

    internal static unsafe uint ModuleGetInputSize(Oblerio.NodeTerminalInformation75x.CNodeModule* s)
    {
      return (uint) *(int*) ((nint) s + 220);
    }

    internal static unsafe uint ModuleGetOutputOffset(Oblerio.NodeTerminalInformation75x.CNodeModule* s)
    {
      return (uint) *(int*) ((nint) s + 224);
    }

    internal static unsafe uint ModuleGetOutputSize(Oblerio.NodeTerminalInformation75x.CNodeModule* s)
    {
      return (uint) *(int*) ((nint) s + 228);
    }

    /// <summary>
    /// Subtracts the input size field at offset 220 from the field at offset 304. For example, 40
    /// at offset 304 and 8 at offset 220 give 32; a smaller value at 304 wraps to a large uint.
    /// </summary>
    internal static unsafe uint CouplerGetExtraInputSize(Oblerio.NodeTerminalInformation75x.CNodeCoupler* s)
    {
      return (uint) (*(int*) ((nint) s + 304) - *(int*) ((nint) s + 220));
    }

    /// <summary>
    /// Output counterpart: the field at offset 308 minus the output size at offset 228, with the
    /// same wrap when the first is smaller.
    /// </summary>
    internal static unsafe uint CouplerGetExtraOutputSize(Oblerio.NodeTerminalInformation75x.CNodeCoupler* s)
    {
      return (uint) (*(int*) ((nint) s + 308) - *(int*) ((nint) s + 228));
    }

    /// <summary>
    /// Reads the 32-bit count stored at offset 12 of the native information object; nothing is
    /// computed.
    /// </summary>
    internal static unsafe uint GetModuleCount(Oblerio.NodeTerminalInformation75x.CNodeTerminalInformation* s)
    {
      return (uint) *(int*) ((nint) s + 12);
    }

    /// <summary>
    /// Marshal.PtrToStringUni copies UTF-16 units up to the terminator into a new managed string; a
    /// null pointer gives a null string.
    /// </summary>
    internal static unsafe string ToManagedString(char* szInput)
    {
      return Marshal.PtrToStringUni((IntPtr) (void*) szInput);
    }

    /// <summary>
    /// Returns the address of the container embedded at offset 4 of s, not a copy, so the result is
    /// valid only as long as s is.
    /// </summary>
    internal static unsafe std.cb* GetScannedNodes(Oblerio.NodeTerminalInformation75x.CScanResultCreator* s)
    {
      return (std.cb*) ((nint) s + 4);
    }

    /// <summary>
    /// Compares only the stored element addresses, so iterators from two different containers
    /// compare unequal without any check on which container they belong to.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool NodeConstIterNotEqual(std.cc* s, std.cc* _Right)
    {
      return *(int*) s != *(int*) _Right;
    }

    /// <summary>
    /// An iterator here is a single word holding the element address, so dereferencing just returns
    /// that address as a pointer.
    /// </summary>
    internal static unsafe CVisitableGenericNode** NodeIterDeref(std.cd* s)
    {
      return (CVisitableGenericNode**) *(int*) s;
    }

    internal static unsafe std.cd* NodeIterCtor(std.cd* s)
    {
      *(int*) s = 0;
      return s;
    }

    /// <summary>
    /// Appends one element pointer. The container words at offsets 0, 4 and 8 hold first, last and
    /// end, and last advances by 4 bytes per element. The code handles _Val pointing into this same
    /// container separately from an outside value.
    /// </summary>
    internal static unsafe void NodeVectorPushBack(std.cb* s, CVisitableGenericNode** _Val)
    {
      CVisitableGenericNode** last = (CVisitableGenericNode**) *(int*) ((nint) s + 4);
      // True when _Val lies in [first, last), meaning the value to append already lives inside
      // this container's storage.
      if ((nuint) _Val < (nuint) last && !((uint) *(int*) s > (nuint) _Val))
      {
        // Saves the position as an index before xo can run. For example, _Val = first + 8 gives
        // index 2, and the element is then re-read from the current first plus 8 rather than
        // through the saved _Val.
        uint index = (uint) (int) ((nint) _Val - *(int*) s >> 2);
        // last equal to end means there is no spare slot, so xo is called before anything is
        // written.
        if (*(int*) ((nint) s + 4) == *(int*) ((nint) s + 8))
          Module1.xo(s, 1U);
        CVisitableGenericNode** dest = (CVisitableGenericNode**) *(int*) ((nint) s + 4);
        CVisitableGenericNode** source = (CVisitableGenericNode**) (*(int*) s + (int) (index * 4U));
        // The write is skipped for a null slot, but last still advances by 4.
        if (dest != null)
          *dest = *source;
        *(int*) ((nint) s + 4) = *(int*) ((nint) s + 4) + 4;
      }
      else
      {
        // Outside values cannot be affected by xo changing this container, so _Val is read
        // directly after the capacity check.
        if (*(int*) ((nint) s + 4) == *(int*) ((nint) s + 8))
          Module1.xo(s, 1U);
        CVisitableGenericNode** dest = (CVisitableGenericNode**) *(int*) ((nint) s + 4);
        if (dest != null)
          *dest = *_Val;
        *(int*) ((nint) s + 4) = *(int*) ((nint) s + 4) + 4;
      }
    }

    /// <summary>
    /// Byte distance from first to last divided by 4; for example, 12 bytes give 3 elements.
    /// </summary>
    internal static unsafe uint NodeVectorSize(std.cb* s)
    {
      return (uint) (*(int*) ((nint) s + 4) - *(int*) s >> 2);
    }

    /// <summary>
    /// End and Begin write one word into t and return t, so the caller supplies the iterator
    /// storage.
    /// </summary>
    internal static unsafe std.cd* NodeVectorEnd(std.cb* s, std.cd* t)
    {
      *(int*) t = *(int*) ((nint) s + 4);
      return t;
    }

    internal static unsafe std.cd* NodeVectorBegin(std.cb* s, std.cd* t)
    {
      *(int*) t = *(int*) s;
      return t;
    }

    /// <summary>
    /// Releases the storage through NodeVectorTidy, which also handles an empty vector.
    /// </summary>
    internal static unsafe void NodeVectorDtor(std.cb* s)
    {
      Module1.NodeVectorTidy(s);
    }

    /// <summary>
    /// Zeroes first, last and end; a zero first is the empty state that NodeVectorTidy checks
    /// before releasing anything.
    /// </summary>
    internal static unsafe std.cb* NodeVectorCtor(std.cb* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ArtNumConstIterNotEqual(std.ce* s, std.ce* _Right)
    {
      return *(int*) s != *(int*) _Right;
    }

    /// <summary>
    /// Element addresses are stored directly in the iterator word, as with the node iterators.
    /// </summary>
    internal static unsafe COblerioArtNum* ArtNumIterDeref(std.cf* s)
    {
      return (COblerioArtNum*) *(int*) s;
    }

    /// <summary>
    /// Copies the word at offset 4 of the article-number container into t; Begin copies the word at
    /// offset 0.
    /// </summary>
    internal static unsafe std.cf* ArtNumVectorEnd(std.cg* s, std.cf* t)
    {
      *(int*) t = *(int*) ((nint) s + 4);
      return t;
    }

    internal static unsafe std.cf* ArtNumVectorBegin(std.cg* s, std.cf* t)
    {
      *(int*) t = *(int*) s;
      return t;
    }

    internal static unsafe void WideStringValDtor(std.di* s)
    {
    }

    internal static unsafe void NarrowStringValDtor(std.dj* s)
    {
    }

    internal static unsafe void WideStringAllocDtor(std.dm* s)
    {
    }

    internal static unsafe void NarrowStringAllocDtor(std.dn* s)
    {
    }

    internal static unsafe void WideStringBaseDtor(std.dr* s)
    {
    }

    internal static unsafe void NarrowStringBaseDtor(std.ds* s)
    {
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool NodeConstIterEqual(std.cc* s, std.cc* _Right)
    {
      return *(int*) s == *(int*) _Right;
    }

    internal static unsafe CVisitableGenericNode** NodeConstIterDeref(std.cc* s)
    {
      return (CVisitableGenericNode**) *(int*) s;
    }

    internal static unsafe std.cc* NodeConstIterCtor(std.cc* s)
    {
      *(int*) s = 0;
      return s;
    }

    /// <summary>
    /// Steps one element, which is 4 bytes for a pointer-sized element.
    /// </summary>
    internal static unsafe std.cd* NodeIterIncrement(std.cd* s)
    {
      *(int*) s = *(int*) s + 4;
      return s;
    }

    /// <summary>
    /// Stores _Parg as the element address; the container argument is not used.
    /// </summary>
    internal static unsafe std.cd* NodeIterCtor(std.cd* s, CVisitableGenericNode** _Parg, std._Container_base0* _Pvector)
    {
      *(int*) s = (int) _Parg;
      return s;
    }

    /// <summary>
    /// The three words sit at offsets 0, 4 and 8 for first, last and end; the MyLast, MyFirst and
    /// const forms return addresses of those words, so writes through them change the container.
    /// </summary>
    internal static unsafe CVisitableGenericNode*** NodeVecValMyEnd(std.dt* s)
    {
      return (CVisitableGenericNode***) ((nint) s + 8);
    }

    internal static unsafe CVisitableGenericNode*** NodeVecValMyLast(std.dt* s)
    {
      return (CVisitableGenericNode***) ((nint) s + 4);
    }

    internal static unsafe CVisitableGenericNode*** NodeVecValMyLastConst(std.dt* s)
    {
      return (CVisitableGenericNode***) ((nint) s + 4);
    }

    internal static unsafe CVisitableGenericNode*** NodeVecValMyFirst(std.dt* s)
    {
      return (CVisitableGenericNode***) s;
    }

    internal static unsafe CVisitableGenericNode*** NodeVecValMyFirstConst(std.dt* s)
    {
      return (CVisitableGenericNode***) s;
    }

    /// <summary>
    /// GetVal and GetAl return the same address, so the allocator part takes no space ahead of the
    /// data words.
    /// </summary>
    internal static unsafe std.du* NodeVecValGetVal(std.dt* s)
    {
      return (std.du*) s;
    }

    internal static unsafe std.dv* NodeVecValGetAl(std.dt* s)
    {
      return (std.dv*) s;
    }

    /// <summary>
    /// Same empty state as NodeVectorCtor: all three words set to 0.
    /// </summary>
    internal static unsafe std.dt* NodeVecValCtor(std.dt* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe void NodeVectorOrphanRange(std.cb* s, CVisitableGenericNode** A_0, CVisitableGenericNode** A_1)
    {
    }

    /// <summary>
    /// Does nothing for a vector that was never allocated (first is 0). Otherwise it hands the
    /// block and its capacity to us and zeroes all three words, so a second call returns early.
    /// </summary>
    internal static unsafe void NodeVectorTidy(std.cb* s)
    {
      if (*(int*) s == 0)
        return;
      // Capacity rather than size is passed, because the whole block is released; for example, end
      // - first = 40 bytes gives 10 elements.
      uint capacity = (uint) (*(int*) ((nint) s + 8) - *(int*) s >> 2);
      CVisitableGenericNode** first = (CVisitableGenericNode**) *(int*) s;
      Module1.us((void*) first, capacity, 4U);
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
    }

    /// <summary>
    /// Half-open check: first is inside, but the address equal to last is not.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool NodeVectorInside(std.cb* s, CVisitableGenericNode** _Ptr)
    {
      CVisitableGenericNode** last = (CVisitableGenericNode**) *(int*) ((nint) s + 4);
      return (nuint) _Ptr < (nuint) last && !((uint) *(int*) s > (nuint) _Ptr);
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ArtNumConstIterEqual(std.ce* s, std.ce* _Right)
    {
      return *(int*) s == *(int*) _Right;
    }

    internal static unsafe COblerioArtNum* ArtNumConstIterDeref(std.ce* s)
    {
      return (COblerioArtNum*) *(int*) s;
    }

    /// <summary>
    /// Advances by 156 bytes, the element stride this code uses for the article-number container.
    /// </summary>
    internal static unsafe std.cf* ArtNumIterIncrement(std.cf* s)
    {
      *(int*) s = *(int*) s + 156;
      return s;
    }

    /// <summary>
    /// Stores _Parg as the address of the current element and ignores the container argument.
    /// </summary>
    internal static unsafe std.cf* ArtNumIterCtor(std.cf* s, COblerioArtNum* _Parg, std._Container_base0* _Pvector)
    {
      *(int*) s = (int) _Parg;
      return s;
    }

    /// <summary>
    /// Returns the address of the word at offset 4 (last); ArtNumVecMyFirst returns the word at
    /// offset 0.
    /// </summary>
    internal static unsafe COblerioArtNum** ArtNumVecMyLast(std.dx* s)
    {
      return (COblerioArtNum**) ((nint) s + 4);
    }

    internal static unsafe COblerioArtNum** ArtNumVecMyFirst(std.dx* s)
    {
      return (COblerioArtNum**) s;
    }

    internal static unsafe std.dy* ArtNumVecGetVal(std.dx* s)
    {
      return (std.dy*) s;
    }

    internal static unsafe void WideBxtyDtor(std.dr._Bxty* s)
    {
    }

    /// <summary>
    /// Returns t and ignores s, so the selected allocator is the one the caller supplied.
    /// </summary>
    internal static unsafe std.dz* WideAllocSelect(std.dz* s, std.dz* t, std._Nil A_0)
    {
      return t;
    }

    /// <summary>
    /// The size word of this string object is at offset 16, and WideStringMyRes reads the reserve
    /// word at offset 20.
    /// </summary>
    internal static unsafe uint* WideStringMySize(std.di* s)
    {
      return (uint*) ((nint) s + 16);
    }

    internal static unsafe std.dz* WideStringGetAl(std.di* s)
    {
      return (std.dz*) s;
    }

    internal static unsafe std.dz* WideStringGetAlConst(std.di* s)
    {
      return (std.dz*) s;
    }

    internal static unsafe void NarrowBxtyDtor(std.ds._Bxty* s)
    {
    }

    internal static unsafe std.eb* NarrowAllocSelect(std.eb* s, std.eb* t, std._Nil A_0)
    {
      return t;
    }

    internal static unsafe uint* NarrowStringMySize(std.dj* s)
    {
      return (uint*) ((nint) s + 16);
    }

    internal static unsafe std.eb* NarrowStringGetAl(std.dj* s)
    {
      return (std.eb*) s;
    }

    internal static unsafe std.eb* NarrowStringGetAlConst(std.dj* s)
    {
      return (std.eb*) s;
    }

    /// <summary>
    /// Skips wcslen for an empty input by checking the first unit, then passes _Ptr and the
    /// measured length to yi.
    /// </summary>
    internal static unsafe std.ai* StringAssign(std.ai* s, char* _Ptr)
    {
      return Module1.yi(s, _Ptr, (int) *(ushort*) _Ptr == 0 ? 0U : Module1.wcslen(_Ptr));
    }

    internal static unsafe std.du* NodePairGetVal(std.eg* s)
    {
      return (std.du*) s;
    }

    internal static unsafe std.dv* NodePairGetAl(std.eg* s)
    {
      return (std.dv*) s;
    }

    internal static unsafe void NodeConstIterCompat(std.cc* s, std.cc* A_0)
    {
    }

    /// <summary>
    /// Steps 4 bytes to the next pointer element, the same as NodeIterIncrement.
    /// </summary>
    internal static unsafe std.cc* NodeConstIterIncrement(std.cc* s)
    {
      *(int*) s = *(int*) s + 4;
      return s;
    }

    internal static unsafe std.cc* NodeConstIterCtor(std.cc* s, CVisitableGenericNode** _Parg, std._Container_base0* _Pvector)
    {
      *(int*) s = (int) _Parg;
      return s;
    }

    /// <summary>
    /// Releases _Count elements of 4 bytes each through us; _Count must be the element count the
    /// block was allocated with.
    /// </summary>
    internal static unsafe void NodeAllocDeallocate(std.dv* s, CVisitableGenericNode** _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 4U);
    }

    internal static unsafe std.du* NodeVecValGetValConst(std.dt* s)
    {
      return (std.du*) s;
    }

    internal static unsafe void NodeVecValDtor(std.dt* s)
    {
    }

    /// <summary>
    /// Grows by half of the current capacity, for example 10 to 15. If the caller needs more,
    /// _Count is used instead, so capacity 10 with _Count 20 gives 20.
    /// </summary>
    internal static unsafe uint NodeVectorCalculateGrowth(std.cb* s, uint _Count)
    {
      uint capacity = (uint) (*(int*) ((nint) s + 8) - *(int*) s >> 2);
      // Checks whether capacity + capacity/2 would exceed 1073741823; if it would, the growth
      // value becomes 0 and the _Count comparison below decides the result.
      uint newCapacity = 1073741823U - capacity / 2U < capacity ? 0U : capacity + capacity / 2U;
      if (newCapacity < _Count)
        newCapacity = _Count;
      return newCapacity;
    }

    internal static unsafe void NodeVectorDestroyRange(std.cb* s, CVisitableGenericNode** _First, CVisitableGenericNode** _Last)
    {
    }

    /// <summary>
    /// 1073741823 is uint.MaxValue divided by 4, the largest element count whose byte size fits in
    /// 32 bits.
    /// </summary>
    internal static unsafe uint NodeVectorMaxSize(std.cb* s)
    {
      return 1073741823U;
    }

    /// <summary>
    /// Slots between last and end, in 4-byte elements; for example, 16 spare bytes give 4.
    /// </summary>
    internal static unsafe uint NodeVectorUnusedCapacity(std.cb* s)
    {
      return (uint) (*(int*) ((nint) s + 8) - *(int*) ((nint) s + 4) >> 2);
    }

    internal static unsafe std.dy* ArtNumPairGetVal(std.eh* s)
    {
      return (std.dy*) s;
    }

    internal static unsafe void ArtNumConstIterCompat(std.ce* s, std.ce* A_0)
    {
    }

    /// <summary>
    /// Const iterator form of the 156-byte step.
    /// </summary>
    internal static unsafe std.ce* ArtNumConstIterIncrement(std.ce* s)
    {
      *(int*) s = *(int*) s + 156;
      return s;
    }

    internal static unsafe std.ce* ArtNumConstIterCtor(std.ce* s, COblerioArtNum* _Parg, std._Container_base0* _Pvector)
    {
      *(int*) s = (int) _Parg;
      return s;
    }

    internal static unsafe std.dz* WideStringAllocGetAl(std.dm* s)
    {
      return (std.dz*) s;
    }

    internal static unsafe std.dz* WideStringAllocGetAlConst(std.dm* s)
    {
      return (std.dz*) s;
    }

    internal static unsafe std.en* WideAllocatorCopy(std.en* s, std.en* _Al)
    {
      return s;
    }

    /// <summary>
    /// Releases _Count 2-byte units; the count must match the one used to allocate.
    /// </summary>
    internal static unsafe void WideAllocDeallocate(std.dz* s, char* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 2U);
    }

    internal static unsafe uint* WideStringMyRes(std.di* s)
    {
      return (uint*) ((nint) s + 20);
    }

    internal static unsafe uint* WideStringMySizeConst(std.di* s)
    {
      return (uint*) ((nint) s + 16);
    }

    /// <summary>
    /// The buffer part of the string sits at offset 0, so this cast returns s itself.
    /// </summary>
    internal static unsafe std.dr._Bxty* WideStringBx(std.di* s)
    {
      return (std.dr._Bxty*) s;
    }

    internal static unsafe std.dr* WideStringBase(std.di* s)
    {
      return (std.dr*) s;
    }

    internal static unsafe std.dr* WideStringBaseConst(std.di* s)
    {
      return (std.dr*) s;
    }

    internal static unsafe std.eb* NarrowStringAllocGetAl(std.dn* s)
    {
      return (std.eb*) s;
    }

    internal static unsafe std.eb* NarrowStringAllocGetAlConst(std.dn* s)
    {
      return (std.eb*) s;
    }

    internal static unsafe std.ep* NarrowAllocatorCopy(std.ep* s, std.ep* _Al)
    {
      return s;
    }

    internal static unsafe void NarrowAllocDeallocate(std.eb* s, sbyte* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 1U);
    }

    internal static unsafe uint* NarrowStringMyRes(std.dj* s)
    {
      return (uint*) ((nint) s + 20);
    }

    internal static unsafe uint* NarrowStringMySizeConst(std.dj* s)
    {
      return (uint*) ((nint) s + 16);
    }

    internal static unsafe std.ds._Bxty* NarrowStringBx(std.dj* s)
    {
      return (std.ds._Bxty*) s;
    }

    internal static unsafe std.ds* NarrowStringBase(std.dj* s)
    {
      return (std.ds*) s;
    }

    internal static unsafe std.ds* NarrowStringBaseConst(std.dj* s)
    {
      return (std.ds*) s;
    }

    /// <summary>
    /// Limits _Size to the units left after _Off. For example, a stored size of 10 and _Off 4 give
    /// 6, so a _Size of 100 becomes 6. _Off must not exceed the size, or the subtraction wraps and
    /// no clamping happens.
    /// </summary>
    internal static unsafe uint WideStringClampSize(std.ai* s, uint _Off, uint _Size)
    {
      uint remaining = (uint) *(int*) ((nint) s + 16) - _Off;
      return _Size <= remaining ? _Size : remaining;
    }

    /// <summary>
    /// Same clamping as the wide form, with the size also read from offset 16.
    /// </summary>
    internal static unsafe uint NarrowStringClampSize(std.br* s, uint _Off, uint _Size)
    {
      uint remaining = (uint) *(int*) ((nint) s + 16) - _Off;
      return _Size <= remaining ? _Size : remaining;
    }

    internal static unsafe std.du* NodePairGetValConst(std.eg* s)
    {
      return (std.du*) s;
    }

    /// <summary>
    /// Same 1073741823 limit as NodeVectorMaxSize, since the elements are 4 bytes.
    /// </summary>
    internal static unsafe uint NodeAllocMaxSize(std.dv* s, std._Nil A_0)
    {
      return 1073741823U;
    }

    /// <summary>
    /// Passes true for aligned allocation, so with 4-byte elements the aligned path starts at 1024
    /// elements (4096 bytes).
    /// </summary>
    internal static unsafe CVisitableGenericNode** NodeAllocAllocate(std.dv* s, uint _Count)
    {
      return (CVisitableGenericNode**) Module1.Allocate(_Count, 4U, true);
    }

    internal static unsafe CVisitableGenericNode*** NodeVecValMyEndConst(std.dt* s)
    {
      return (CVisitableGenericNode***) ((nint) s + 8);
    }

    internal static unsafe std.dv* NodeVecValGetAlConst(std.dt* s)
    {
      return (std.dv*) s;
    }

    /// <summary>
    /// Byte distance from first to end divided by 4, which is the number of allocated slots rather
    /// than used ones.
    /// </summary>
    internal static unsafe uint NodeVectorCapacity(std.cb* s)
    {
      return (uint) (*(int*) ((nint) s + 8) - *(int*) s >> 2);
    }

    internal static unsafe void NodeAllocatorDeallocate(std.et* s, CVisitableGenericNode** _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 4U);
    }

    internal static unsafe std.dr* WideStringAllocBase(std.dm* s)
    {
      return (std.dr*) s;
    }

    internal static unsafe std.dr* WideStringAllocBaseConst(std.dm* s)
    {
      return (std.dr*) s;
    }

    internal static unsafe std.ds* NarrowStringAllocBase(std.dn* s)
    {
      return (std.ds*) s;
    }

    internal static unsafe std.ds* NarrowStringAllocBaseConst(std.dn* s)
    {
      return (std.ds*) s;
    }

    /// <summary>
    /// Returns 2147483646, one below the 2147483647 that WideAllocMaxSize reports.
    /// </summary>
    internal static unsafe uint WideStringMaxSize(std.ai* s)
    {
      uint maxSize = 2147483647U;
      return maxSize <= 1U ? 1U : maxSize - 1U;
    }

    /// <summary>
    /// Returns 4294967294, one below uint.MaxValue, the narrow allocator limit.
    /// </summary>
    internal static unsafe uint NarrowStringMaxSize(std.br* s)
    {
      uint maxSize = uint.MaxValue;
      return maxSize <= 1U ? 1U : maxSize - 1U;
    }

    internal static unsafe void WideAllocatorDeallocate(std.en* s, char* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 2U);
    }

    [SpecialName]
    internal static unsafe std.en* WideAllocatorCtor(std.en* s, std.en* A_0)
    {
      return s;
    }

    internal static unsafe void NarrowAllocatorDeallocate(std.ep* s, sbyte* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 1U);
    }

    [SpecialName]
    internal static unsafe std.ep* NarrowAllocatorCtor(std.ep* s, std.ep* A_0)
    {
      return s;
    }

    internal static unsafe std.dv* NodePairGetAlConst(std.eg* s)
    {
      return (std.dv*) s;
    }

    internal static unsafe uint NodeAllocTraitsMaxSize(std.et* _Al)
    {
      return 1073741823U;
    }

    internal static unsafe CVisitableGenericNode** NodeAllocatorAllocate(std.et* s, uint _Count)
    {
      return (CVisitableGenericNode**) Module1.Allocate(_Count, 4U, true);
    }

    internal static unsafe uint WideAllocMaxSize(std.dz* s, std._Nil A_0)
    {
      return 2147483647U;
    }

    /// <summary>
    /// With 2-byte units, the aligned path in Allocate starts at 2048 units.
    /// </summary>
    internal static unsafe char* WideAllocAllocate(std.dz* s, uint _Count)
    {
      return (char*) Module1.Allocate(_Count, 2U, true);
    }

    internal static unsafe uint NarrowAllocMaxSize(std.eb* s, std._Nil A_0)
    {
      return uint.MaxValue;
    }

    /// <summary>
    /// With 1-byte units, the aligned path starts at 4096 units.
    /// </summary>
    internal static unsafe sbyte* NarrowAllocAllocate(std.eb* s, uint _Count)
    {
      return (sbyte*) Module1.Allocate(_Count, 1U, true);
    }

    internal static unsafe uint NodeAllocatorMaxSize(std.et* s)
    {
      return 1073741823U;
    }

    internal static unsafe uint WideAllocatorTraitsMaxSize(std.en* _Al)
    {
      return 2147483647U;
    }

    internal static unsafe uint NarrowAllocatorTraitsMaxSize(std.ep* _Al)
    {
      return uint.MaxValue;
    }

    internal static unsafe char* WideAllocatorAllocate(std.en* s, uint _Count)
    {
      return (char*) Module1.Allocate(_Count, 2U, true);
    }

    internal static unsafe sbyte* NarrowAllocatorAllocate(std.ep* s, uint _Count)
    {
      return (sbyte*) Module1.Allocate(_Count, 1U, true);
    }

    internal static unsafe uint WideAllocatorMaxSize(std.en* s)
    {
      return 2147483647U;
    }

    internal static unsafe uint NarrowAllocatorMaxSize(std.ep* s)
    {
      return uint.MaxValue;
    }

    internal static unsafe CVisitableGenericNode** NodeForward(CVisitableGenericNode** _Val)
    {
      return _Val;
    }

    internal static unsafe CVisitableGenericNode** NodeUnfancy(CVisitableGenericNode** _Ptr)
    {
      return _Ptr;
    }

    /// <summary>
    /// Building a pointer element is a single copy of *t; a null target slot is skipped without
    /// error.
    /// </summary>
    internal static unsafe void NodeAllocConstruct(std.dv* s, CVisitableGenericNode** _Ptr, CVisitableGenericNode** t)
    {
      if (_Ptr != null)
        *_Ptr = *t;
    }

    internal static unsafe void NodeAllocConstructMove(std.dv* s, CVisitableGenericNode** _Ptr, CVisitableGenericNode** t)
    {
      if (_Ptr != null)
        *_Ptr = *t;
    }

    internal static unsafe std.eb* NarrowAllocForward(std.eb* _Arg)
    {
      return _Arg;
    }

    /// <summary>
    /// Zeroes the three container words, the same empty state used by the vector constructors.
    /// </summary>
    internal static unsafe std.eg* NodePairCtor(std.eg* s, std._Zero_then_variadic_args_t A_0)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe std.dz* WideAllocConvert(std.dz* s, std.en* _Right)
    {
      return s;
    }

    internal static unsafe std.eb* NarrowAllocConvert(std.eb* s, std.ep* _Right)
    {
      return s;
    }

    internal static unsafe char** CharPtrForward(char** _Val)
    {
      return _Val;
    }

    internal static unsafe void WideAllocDestroy(std.dz* s, char** _Ptr)
    {
    }

    internal static unsafe char* CharPtrUnfancy(char* _Ptr)
    {
      return _Ptr;
    }

    internal static unsafe void WideAllocConstruct(std.dz* s, char** _Ptr, char** t)
    {
      if (_Ptr != null)
        *_Ptr = *t;
    }

    internal static unsafe sbyte** BytePtrForward(sbyte** _Val)
    {
      return _Val;
    }

    internal static unsafe void NarrowAllocDestroy(std.eb* s, sbyte** _Ptr)
    {
    }

    internal static unsafe sbyte* BytePtrUnfancy(sbyte* _Ptr)
    {
      return _Ptr;
    }

    internal static unsafe void NarrowAllocConstruct(std.eb* s, sbyte** _Ptr, sbyte** t)
    {
      if (_Ptr != null)
        *_Ptr = *t;
    }

    /// <summary>
    /// Moves the block as raw bytes with memmove, so overlapping ranges work. For example, 3
    /// elements are 12 bytes, and the result is _Ptr + 12, one past the last element written.
    /// </summary>
    internal static unsafe CVisitableGenericNode** NodeVectorMoveRange(std.cb* s, CVisitableGenericNode** _First, CVisitableGenericNode** _Last, CVisitableGenericNode** _Ptr)
    {
      sbyte* source = (sbyte*) _First;
      sbyte* dest = (sbyte*) _Ptr;
      uint count = (uint) (int) ((nint) (sbyte*) _Last - (nint) source);
      Module1.memmove((void*) dest, (void*) source, count);
      return (CVisitableGenericNode**) ((nint) dest + (int) count);
    }

    internal static unsafe void NodeDestroyRange(CVisitableGenericNode** _First, CVisitableGenericNode** _Last, std.dv* _Al)
    {
    }

    internal static unsafe std.dz* WideAllocForward(std.dz* _Arg)
    {
      return _Arg;
    }

    internal static unsafe std.du* NodeVecDataCtor(std.du* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe std.dv* NodeAllocCtor(std.dv* s)
    {
      return s;
    }

    internal static unsafe std.dz* WideAllocCtor(std.dz* s)
    {
      return s;
    }

    internal static unsafe std.en* WideAllocatorCtor(std.en* s)
    {
      return s;
    }

    internal static unsafe std.et* NodeAllocatorCtor(std.et* s)
    {
      return s;
    }

    internal static unsafe std.dr._Bxty* WideBxtyCtor(std.dr._Bxty* s)
    {
      return s;
    }

    internal static unsafe std.ds._Bxty* NarrowBxtyCtor(std.ds._Bxty* s)
    {
      return s;
    }

    internal static unsafe CVisitableGenericNode** NodeForwardArg(CVisitableGenericNode** _Arg)
    {
      return _Arg;
    }

    internal static unsafe void NodeAllocTraitsConstruct(std.et* _Al, CVisitableGenericNode** _Ptr, CVisitableGenericNode** s)
    {
      if (_Ptr != null)
        *_Ptr = *s;
    }

    internal static unsafe CVisitableGenericNode** NodeMove(CVisitableGenericNode** _Arg)
    {
      return _Arg;
    }

    internal static unsafe void NodeAllocTraitsConstructMove(std.et* _Al, CVisitableGenericNode** _Ptr, CVisitableGenericNode** s)
    {
      if (_Ptr != null)
        *_Ptr = *s;
    }

    internal static unsafe std.dz* WideAllocMove(std.dz* _Arg)
    {
      return _Arg;
    }

    internal static unsafe std.eb* NarrowAllocMove(std.eb* _Arg)
    {
      return _Arg;
    }

    internal static unsafe std.en* WideAllocatorMove(std.en* _Arg)
    {
      return _Arg;
    }

    internal static unsafe std.ep* NarrowAllocatorMove(std.ep* _Arg)
    {
      return _Arg;
    }

    internal static unsafe void WideAllocatorTraitsDestroy(std.en* _Al, char** _Ptr)
    {
    }

    internal static unsafe char** CharPtrMove(char** _Arg)
    {
      return _Arg;
    }

    internal static unsafe void WideAllocatorTraitsConstruct(std.en* _Al, char** _Ptr, char** s)
    {
      if (_Ptr != null)
        *_Ptr = *s;
    }

    internal static unsafe void NarrowAllocatorTraitsDestroy(std.ep* _Al, sbyte** _Ptr)
    {
    }

    internal static unsafe sbyte** BytePtrMove(sbyte** _Arg)
    {
      return _Arg;
    }

    internal static unsafe void NarrowAllocatorTraitsConstruct(std.ep* _Al, sbyte** _Ptr, sbyte** s)
    {
      if (_Ptr != null)
        *_Ptr = *s;
    }

    /// <summary>
    /// Relocates pointer elements by a raw byte move, which is enough because no element needs
    /// per-item construction; returns the address just past the copied range.
    /// </summary>
    internal static unsafe CVisitableGenericNode** NodeUninitializedMove(CVisitableGenericNode** _First, CVisitableGenericNode** _Last, CVisitableGenericNode** _Dest, std.dv* _Al)
    {
      sbyte* source = (sbyte*) _First;
      sbyte* dest = (sbyte*) _Dest;
      uint count = (uint) (int) ((nint) (sbyte*) _Last - (nint) source);
      Module1.memmove((void*) dest, (void*) source, count);
      _Dest = (CVisitableGenericNode**) ((nint) dest + (int) count);
      return _Dest;
    }

    internal static unsafe void NodeDestroyRange(CVisitableGenericNode** A_0, CVisitableGenericNode** A_1, std.dv* A_2, std.ap A_3)
    {
    }

    internal static unsafe std.dz* WideAllocCtor(std.dz* s, std.dz* _Right)
    {
      return s;
    }

    internal static unsafe std.eb* NarrowAllocCtor(std.eb* s, std.eb* _Right)
    {
      return s;
    }

    internal static unsafe void NodeAllocatorConstruct(std.et* s, CVisitableGenericNode** _Ptr, CVisitableGenericNode** t)
    {
      if (_Ptr != null)
        *_Ptr = *t;
    }

    internal static unsafe void NodeAllocatorConstructMove(std.et* s, CVisitableGenericNode** _Ptr, CVisitableGenericNode** t)
    {
      if (_Ptr != null)
        *_Ptr = *t;
    }

    internal static unsafe void WideAllocatorDestroy(std.en* s, char** _Ptr)
    {
    }

    internal static unsafe void WideAllocatorConstruct(std.en* s, char** _Ptr, char** t)
    {
      if (_Ptr != null)
        *_Ptr = *t;
    }

    internal static unsafe void NarrowAllocatorDestroy(std.ep* s, sbyte** _Ptr)
    {
    }

    internal static unsafe void NarrowAllocatorConstruct(std.ep* s, sbyte** _Ptr, sbyte** t)
    {
      if (_Ptr != null)
        *_Ptr = *t;
    }

    internal static unsafe CVisitableGenericNode** NodeUnwrap(CVisitableGenericNode** _Src)
    {
      return _Src;
    }

    /// <summary>
    /// Even the copy form uses memmove, so overlapping source and destination are handled the same
    /// way as in the move forms.
    /// </summary>
    internal static unsafe CVisitableGenericNode** NodeUninitializedCopy(CVisitableGenericNode** _First, CVisitableGenericNode** _Last, CVisitableGenericNode** _Dest, std.dv* _Al)
    {
      sbyte* source = (sbyte*) _First;
      sbyte* dest = (sbyte*) _Dest;
      uint count = (uint) (int) ((nint) (sbyte*) _Last - (nint) source);
      Module1.memmove((void*) dest, (void*) source, count);
      return (CVisitableGenericNode**) ((nint) dest + (int) count);
    }

    /// <summary>
    /// Writes _Src into the slot at _Dest and returns the slot address, not the stored value.
    /// </summary>
    internal static unsafe CVisitableGenericNode*** NodeStorePointer(CVisitableGenericNode*** _Dest, CVisitableGenericNode** _Src)
    {
      *_Dest = _Src;
      return _Dest;
    }

    internal static unsafe std._Really_trivial_ptr_iterator_tag* NodePtrCategory(std._Really_trivial_ptr_iterator_tag* s, CVisitableGenericNode*** A_0, CVisitableGenericNode*** A_1)
    {
      return s;
    }

    internal static unsafe CVisitableGenericNode** NodeUninitializedMove(CVisitableGenericNode** _First, CVisitableGenericNode** _Last, CVisitableGenericNode** _Dest, std.dv* __unnamed003, std._Really_trivial_ptr_iterator_tag __unnamed004, std.ap __unnamed005)
    {
      sbyte* source = (sbyte*) _First;
      sbyte* dest = (sbyte*) _Dest;
      uint count = (uint) (int) ((nint) (sbyte*) _Last - (nint) source);
      Module1.memmove((void*) dest, (void*) source, count);
      return (CVisitableGenericNode**) ((nint) dest + (int) count);
    }

    /// <summary>
    /// Byte-wise copy of the half-open range [_First, _Last); an empty range moves 0 bytes and
    /// returns _Dest.
    /// </summary>
    internal static unsafe CVisitableGenericNode** NodeCopyTrivial(CVisitableGenericNode** _First, CVisitableGenericNode** _Last, CVisitableGenericNode** _Dest)
    {
      sbyte* source = (sbyte*) _First;
      sbyte* dest = (sbyte*) _Dest;
      uint count = (uint) (int) ((nint) (sbyte*) _Last - (nint) source);
      Module1.memmove((void*) dest, (void*) source, count);
      return (CVisitableGenericNode**) ((nint) dest + (int) count);
    }

    internal static unsafe void delete(void* A_0, void* A_1)
    {
    }

    /// <summary>
    /// A negative HRESULT is a failure and goes to _com_issue_error. Zero and positive success
    /// codes, including S_FALSE (1), return normally.
    /// </summary>
    internal static void CheckHResult(int hr)
    {
      if (hr >= 0)
        return;
      Module1._com_issue_error(hr);
    }

    /// <summary>
    /// Builds s as a copy of varSrc. VariantCopy expects an initialized destination, which is why
    /// VariantInit runs first on the uninitialized memory.
    /// </summary>
    [SpecialName]
    internal static unsafe _variant_t* VariantCopyCtor(_variant_t* s, _variant_t* varSrc)
    {
      Module1.VariantInit((tagVARIANT*) s);
      int num = Module1.VariantCopy((tagVARIANT*) s, (tagVARIANT*) varSrc);
      // A failed copy goes to _com_issue_error; s was initialized before the copy, so it holds a
      // valid variant on that path.
      if (num < 0)
        Module1._com_issue_error(num);
      return s;
    }

    /// <summary>
    /// Reads the 32-bit field at offset 20 of the native client object, the object built by
    /// RegCmdInterfaceClientCtor.
    /// </summary>
    internal static unsafe uint GetTimeout(CRegCmdInterfaceClient* s)
    {
      return (uint) *(int*) ((nint) s + 20);
    }

    /// <summary>
    /// Puts the group in the high byte and the id in the low byte, for example 0x12 and 0x34 giving
    /// 0x1234. The result is at most 65535, so the checked context never throws.
    /// </summary>
    internal static int MakeServiceCode(byte serviceGroup, byte serviceId)
    {
      checked { return (int) ((int) serviceGroup << 8 | (int) serviceId); }
    }

    /// <summary>
    /// Throws ArgumentNullException for a null array; an empty array passes.
    /// </summary>
    internal static void CheckDataBuffer(byte[] inOutData)
    {
      if (inOutData == null)
        throw new ArgumentNullException(nameof (inOutData));
    }

    internal static void CheckRegisterBuffer(ushort[] awRegister)
    {
      if (awRegister == null)
        throw new ArgumentNullException(nameof (awRegister));
    }

    /// <summary>
    /// Checks for null first, then rejects arrays longer than 65535 elements, so 65535 passes and
    /// 65536 throws ArgumentException.
    /// </summary>
    internal static void CheckRegisterBufferLength(ushort[] awRegister)
    {
      Module1.CheckRegisterBuffer(awRegister);
      checked
      {
        if (awRegister.Length > (int) ushort.MaxValue)
          throw new ArgumentException(string.Format("Buffer {0} length exeed the maximum possible size {0}", (object) awRegister, (object) awRegister.Length));
      }
    }

    /// <summary>
    /// Allows addresses from 0 to 65535 inclusive; 65536 or more throws ArgumentException.
    /// </summary>
    internal static void CheckDeviceAddress(uint nDevice)
    {
      if (nDevice <= (uint) ushort.MaxValue)
        return;
      checked { throw new ArgumentException(string.Format("Device address {0} exeed the maximum allowed value. Allowed is {1}", (object) nDevice, (object) ushort.MaxValue)); }
    }

    /// <summary>
    /// Shifts by 1 because the elements are 2 bytes wide; for example, a 10-byte span is 5
    /// elements.
    /// </summary>
    internal static unsafe uint FbcTableVectorSize(std.jz* s)
    {
      return (uint) (*(int*) ((nint) s + 4) - *(int*) s >> 1);
    }

    internal static unsafe void FbcTableVectorDtor(std.jz* s)
    {
      Module1.FbcTableVectorTidy(s);
    }

    internal static unsafe std.jz* FbcTableVectorCtor(std.jz* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe uint RegisterVectorSize(std.ka* s)
    {
      return (uint) (*(int*) ((nint) s + 4) - *(int*) s >> 1);
    }

    internal static unsafe void RegisterVectorDtor(std.ka* s)
    {
      Module1.RegisterVectorTidy(s);
    }

    /// <summary>
    /// Zeroes the three words so RegisterVectorTidy sees first == 0 and releases nothing.
    /// </summary>
    internal static unsafe std.ka* RegisterVectorCtor(std.ka* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    /// <summary>
    /// Element stride is 24 bytes, so _Pos 2 is first + 48. There is no bounds check, so _Pos must
    /// be below StringVectorSize.
    /// </summary>
    internal static unsafe std.ai* StringVectorAt(std.fb* s, uint _Pos)
    {
      return (std.ai*) (*(int*) s + (int) (_Pos * 24U));
    }

    /// <summary>
    /// Divides the used byte span by 24; for example, 72 bytes give 3 elements.
    /// </summary>
    internal static unsafe uint StringVectorSize(std.fb* s)
    {
      return (uint) ((*(int*) ((nint) s + 4) - *(int*) s) / 24);
    }

    /// <summary>
    /// Teardown goes through afk, not through a tidy routine written here.
    /// </summary>
    internal static unsafe void StringVectorDtor(std.fb* s)
    {
      Module1.afk(s);
    }

    internal static unsafe std.fb* StringVectorCtor(std.fb* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    /// <summary>
    /// Same length rule as StringAssign(char*): an empty string is measured as 0 without calling
    /// wcslen.
    /// </summary>
    internal static unsafe std.ai* StringAssignOperator(std.ai* s, char* _Ptr)
    {
      return Module1.yi(s, _Ptr, (int) *(ushort*) _Ptr == 0 ? 0U : Module1.wcslen(_Ptr));
    }

    /// <summary>
    /// Self-assignment returns s untouched; otherwise yi is called with offset 0 and the qf value.
    /// </summary>
    internal static unsafe std.ai* StringAssignOperator(std.ai* s, std.ai* _Right)
    {
      if ((nint) s != (nint) _Right)
        Module1.yi(s, _Right, 0U, Module1.qf);
      return s;
    }

    internal static unsafe tFBCTable** FbcVecMyLast(std.kc* s)
    {
      return (tFBCTable**) ((nint) s + 4);
    }

    internal static unsafe tFBCTable** FbcVecMyFirst(std.kc* s)
    {
      return (tFBCTable**) s;
    }

    internal static unsafe tFBCTable** FbcVecMyFirstConst(std.kc* s)
    {
      return (tFBCTable**) s;
    }

    internal static unsafe std.kc* FbcVecValCtor(std.kc* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe ushort** RegVecMyLast(std.kd* s)
    {
      return (ushort**) ((nint) s + 4);
    }

    internal static unsafe ushort** RegVecMyFirst(std.kd* s)
    {
      return (ushort**) s;
    }

    internal static unsafe ushort** RegVecMyFirstConst(std.kd* s)
    {
      return (ushort**) s;
    }

    internal static unsafe std.kd* RegVecValCtor(std.kd* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    /// <summary>
    /// Capacity here is counted in 2-byte elements, matching the element size passed to us. The
    /// three words are zeroed afterwards so a repeated call does nothing.
    /// </summary>
    internal static unsafe void FbcTableVectorTidy(std.jz* s)
    {
      if (*(int*) s == 0)
        return;
      uint capacity = (uint) (*(int*) ((nint) s + 8) - *(int*) s >> 1);
      tFBCTable* first = (tFBCTable*) *(int*) s;
      Module1.us((void*) first, capacity, 2U);
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
    }

    /// <summary>
    /// Same release-then-zero pattern as FbcTableVectorTidy, again with 2-byte elements.
    /// </summary>
    internal static unsafe void RegisterVectorTidy(std.ka* s)
    {
      if (*(int*) s == 0)
        return;
      uint capacity = (uint) (*(int*) ((nint) s + 8) - *(int*) s >> 1);
      ushort* first = (ushort*) *(int*) s;
      Module1.us((void*) first, capacity, 2U);
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
    }

    internal static unsafe std.ai** StrVecMyLast(std.fg* s)
    {
      return (std.ai**) ((nint) s + 4);
    }

    internal static unsafe std.ai** StrVecMyLastConst(std.fg* s)
    {
      return (std.ai**) ((nint) s + 4);
    }

    internal static unsafe std.ai** StrVecMyFirst(std.fg* s)
    {
      return (std.ai**) s;
    }

    internal static unsafe std.ai** StrVecMyFirstConst(std.fg* s)
    {
      return (std.ai**) s;
    }

    internal static unsafe std.fg* StrVecValCtor(std.fg* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    /// <summary>
    /// Fills _Count elements starting at _Ptr from _Pval through ahz and returns the address just
    /// past them, _Ptr + _Count * 24.
    /// </summary>
    internal static unsafe std.ai* StringVectorFill(std.fb* s, std.ai* _Ptr, uint _Count, std.ai* _Pval)
    {
      Module1.ahz(_Ptr, _Count, _Pval, (std.kk*) s, default (std.aq));
      return (std.ai*) ((nint) _Ptr + (int) (_Count * 24U));
    }

    /// <summary>
    /// Half-open range test against first and last, using the same comparison as NodeVectorInside.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool StringVectorInside(std.fb* s, std.ai* _Ptr)
    {
      std.ai* last = (std.ai*) *(int*) ((nint) s + 4);
      return (nuint) _Ptr < (nuint) last && !((uint) *(int*) s > (nuint) _Ptr);
    }

    internal static unsafe void WideStringCopyAlloc(std.di* s, std.dz* _Al)
    {
    }

    internal static unsafe std.ai* StringAssign(std.ai* s, std.ai* _Right)
    {
      return Module1.yi(s, _Right, 0U, Module1.qf);
    }

    /// <summary>
    /// Moves the contents of _Right into s. The reserve word at offset 20 decides whether the
    /// characters are held inline or through a pointer. The size and reserve words are then copied,
    /// and yh is called on _Right.
    /// </summary>
    internal static unsafe void StringTakeContents(std.ai* s, std.ai* _Right)
    {
      // A reserve below 8 selects the inline case: the stored size plus one units are copied, so
      // size 5 moves 6 units, or 12 bytes, which includes the terminator.
      if ((uint) *(int*) ((nint) _Right + 20) < 8U)
      {
        uint count = (uint) (*(int*) ((nint) _Right + 16) + 1);
        if (count != 0U)
          Module1.memmove((void*) s, (void*) _Right, count * 2U);
      }
      else
      {
        // Pointer case: only the pointer word is taken over, and _Right's word is set to 0 so the
        // same buffer is not reachable from both objects.
        char** dest = (char**) s;
        if (dest != null)
          *(int*) dest = *(int*) _Right;
        *(int*) _Right = 0;
      }
      *(int*) ((nint) s + 16) = *(int*) ((nint) _Right + 16);
      *(int*) ((nint) s + 20) = *(int*) ((nint) _Right + 20);
      // Runs last, after the size and reserve words have already been read from _Right into s.
      Module1.yh(_Right, false, 0U);
    }

    internal static unsafe void FbcAllocDeallocate(std.ke* s, tFBCTable* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 2U);
    }

    internal static unsafe tFBCTable** FbcVecMyEnd(std.kc* s)
    {
      return (tFBCTable**) ((nint) s + 8);
    }

    internal static unsafe tFBCTable** FbcVecMyLastConst(std.kc* s)
    {
      return (tFBCTable**) ((nint) s + 4);
    }

    internal static unsafe std.kg* FbcVecGetVal(std.kc* s)
    {
      return (std.kg*) s;
    }

    internal static unsafe std.kg* FbcVecGetValConst(std.kc* s)
    {
      return (std.kg*) s;
    }

    internal static unsafe std.ke* FbcVecGetAl(std.kc* s)
    {
      return (std.ke*) s;
    }

    internal static unsafe void FbcVecValDtor(std.kc* s)
    {
    }

    internal static unsafe void RegAllocDeallocate(std.kh* s, ushort* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 2U);
    }

    internal static unsafe ushort** RegVecMyEnd(std.kd* s)
    {
      return (ushort**) ((nint) s + 8);
    }

    internal static unsafe ushort** RegVecMyLastConst(std.kd* s)
    {
      return (ushort**) ((nint) s + 4);
    }

    internal static unsafe std.kj* RegVecGetVal(std.kd* s)
    {
      return (std.kj*) s;
    }

    internal static unsafe std.kj* RegVecGetValConst(std.kd* s)
    {
      return (std.kj*) s;
    }

    internal static unsafe std.kh* RegVecGetAl(std.kd* s)
    {
      return (std.kh*) s;
    }

    internal static unsafe void RegVecValDtor(std.kd* s)
    {
    }

    internal static unsafe void FbcTableVectorDestroy(std.jz* s, tFBCTable* _First, tFBCTable* _Last)
    {
    }

    internal static unsafe void RegisterVectorDestroy(std.ka* s, ushort* _First, ushort* _Last)
    {
    }

    /// <summary>
    /// Releases _Count string elements of 24 bytes each.
    /// </summary>
    internal static unsafe void StrAllocDeallocate(std.kk* s, std.ai* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 24U);
    }

    internal static unsafe std.ai** StrVecMyEnd(std.fg* s)
    {
      return (std.ai**) ((nint) s + 8);
    }

    internal static unsafe std.fh* StrVecGetVal(std.fg* s)
    {
      return (std.fh*) s;
    }

    internal static unsafe std.fh* StrVecGetValConst(std.fg* s)
    {
      return (std.fh*) s;
    }

    internal static unsafe std.kk* StrVecGetAl(std.fg* s)
    {
      return (std.kk*) s;
    }

    internal static unsafe void StrVecValDtor(std.fg* s)
    {
    }

    /// <summary>
    /// Grows by half, for example capacity 8 to 12. A larger _Count such as 20 wins, and when
    /// adding half would exceed 178956970 the result falls back to _Count.
    /// </summary>
    internal static unsafe uint StringVectorCalculateGrowth(std.fb* s, uint _Count)
    {
      uint capacity = (uint) ((*(int*) ((nint) s + 8) - *(int*) s) / 24);
      uint newCapacity = 178956970U - capacity / 2U < capacity ? 0U : capacity + capacity / 2U;
      if (newCapacity < _Count)
        newCapacity = _Count;
      return newCapacity;
    }

    /// <summary>
    /// 178956970 is uint.MaxValue divided by 24, rounded down: 178956970 * 24 = 4294967280, and one
    /// more element would not fit in 32 bits.
    /// </summary>
    internal static unsafe uint StringVectorMaxSize(std.fb* s)
    {
      return 178956970U;
    }

    /// <summary>
    /// Unused slots between last and end, in 24-byte elements.
    /// </summary>
    internal static unsafe uint StringVectorUnusedCapacity(std.fb* s)
    {
      return (uint) ((*(int*) ((nint) s + 8) - *(int*) ((nint) s + 4)) / 24);
    }

    internal static unsafe std.kg* FbcPairGetVal(std.km* s)
    {
      return (std.kg*) s;
    }

    internal static unsafe std.kg* FbcPairGetValConst(std.km* s)
    {
      return (std.kg*) s;
    }

    internal static unsafe std.ke* FbcPairGetAl(std.km* s)
    {
      return (std.ke*) s;
    }

    internal static unsafe std.kj* RegPairGetVal(std.kn* s)
    {
      return (std.kj*) s;
    }

    internal static unsafe std.kj* RegPairGetValConst(std.kn* s)
    {
      return (std.kj*) s;
    }

    internal static unsafe std.kh* RegPairGetAl(std.kn* s)
    {
      return (std.kh*) s;
    }

    internal static unsafe void FbcAllocatorDeallocate(std.ko* s, tFBCTable* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 2U);
    }

    internal static unsafe void RegAllocatorDeallocate(std.kp* s, ushort* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 2U);
    }

    internal static unsafe std.fh* StrPairGetVal(std.fi* s)
    {
      return (std.fh*) s;
    }

    internal static unsafe std.fh* StrPairGetValConst(std.fi* s)
    {
      return (std.fh*) s;
    }

    internal static unsafe std.kk* StrPairGetAl(std.fi* s)
    {
      return (std.kk*) s;
    }

    internal static unsafe uint StrAllocMaxSize(std.kk* s, std._Nil A_0)
    {
      return 178956970U;
    }

    /// <summary>
    /// With 24-byte elements, the aligned path in Allocate starts at 171 elements, since 171 * 24 =
    /// 4104 bytes and 170 * 24 = 4080 is below 4096.
    /// </summary>
    internal static unsafe std.ai* StrAllocAllocate(std.kk* s, uint _Count)
    {
      return (std.ai*) Module1.Allocate(_Count, 24U, true);
    }

    internal static unsafe std.ai** StrVecMyEndConst(std.fg* s)
    {
      return (std.ai**) ((nint) s + 8);
    }

    internal static unsafe std.kk* StrVecGetAlConst(std.fg* s)
    {
      return (std.kk*) s;
    }

    internal static unsafe uint StringVectorCapacity(std.fb* s)
    {
      return (uint) ((*(int*) ((nint) s + 8) - *(int*) s) / 24);
    }

    internal static unsafe void StrAllocatorDeallocate(std.kq* s, std.ai* _Ptr, uint _Count)
    {
      Module1.us((void*) _Ptr, _Count, 24U);
    }

    internal static unsafe std.kk* StrPairGetAlConst(std.fi* s)
    {
      return (std.kk*) s;
    }

    internal static unsafe uint StrAllocatorTraitsMaxSize(std.kq* _Al)
    {
      return 178956970U;
    }

    internal static unsafe std.ai* StrAllocatorAllocate(std.kq* s, uint _Count)
    {
      return (std.ai*) Module1.Allocate(_Count, 24U, true);
    }

    internal static unsafe uint StrAllocatorMaxSize(std.kq* s)
    {
      return 178956970U;
    }

    internal static unsafe std.ai* StringForward(std.ai* _Val)
    {
      return _Val;
    }

    internal static unsafe std.ai* StringUnfancy(std.ai* _Ptr)
    {
      return _Ptr;
    }

    /// <summary>
    /// Reports every pair of these allocators as not unequal; WideAllocEqual and WideAllocatorEqual
    /// likewise return true for any pair.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool WideAllocNotEqual(std.dz* _Left, std.dz* _Right)
    {
      bool equal = true;
      return !equal;
    }

    internal static unsafe std.ai* StringForwardArg(std.ai* _Arg)
    {
      return _Arg;
    }

    /// <summary>
    /// These pair constructors each zero the three words at offsets 0, 4 and 8, giving an empty
    /// container state.
    /// </summary>
    internal static unsafe std.km* FbcPairCtor(std.km* s, std._Zero_then_variadic_args_t A_0)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe std.kn* RegPairCtor(std.kn* s, std._Zero_then_variadic_args_t A_0)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe std.fi* StrPairCtor(std.fi* s, std._Zero_then_variadic_args_t A_0)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    /// <summary>
    /// Forwards to ahz with the caller's allocator; it is the same call StringVectorFill makes, but
    /// without computing an end address.
    /// </summary>
    internal static unsafe void StringUninitializedFill(std.ai* _First, uint _Count, std.ai* _Pval, std.kk* _Al)
    {
      Module1.ahz(_First, _Count, _Pval, _Al, default (std.aq));
    }

    internal static unsafe void WideAllocPropagate(std.dz* _Left, std.dz* _Right)
    {
    }

    internal static unsafe void FbcDestroyRange(tFBCTable* _First, tFBCTable* _Last, std.ke* _Al)
    {
    }

    internal static unsafe void RegDestroyRange(ushort* _First, ushort* _Last, std.kh* _Al)
    {
    }

    /// <summary>
    /// Forwards to aic with s reinterpreted as the allocator, and returns aic's result.
    /// </summary>
    internal static unsafe std.ai* StringVectorMoveRange(std.fb* s, std.ai* _First, std.ai* _Last, std.ai* _Ptr)
    {
      return Module1.aic(_First, _Last, _Ptr, (std.kk*) s);
    }

    internal static unsafe std.kg* FbcVecDataCtor(std.kg* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe std.ke* FbcAllocCtor(std.ke* s)
    {
      return s;
    }

    internal static unsafe std.kj* RegVecDataCtor(std.kj* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe std.kh* RegAllocCtor(std.kh* s)
    {
      return s;
    }

    internal static unsafe std.fh* StrVecDataCtor(std.fh* s)
    {
      *(int*) s = 0;
      *(int*) ((nint) s + 4) = 0;
      *(int*) ((nint) s + 8) = 0;
      return s;
    }

    internal static unsafe std.kk* StrAllocCtor(std.kk* s)
    {
      return s;
    }

    internal static unsafe std.ko* FbcAllocatorCtor(std.ko* s)
    {
      return s;
    }

    internal static unsafe std.kp* RegAllocatorCtor(std.kp* s)
    {
      return s;
    }

    internal static unsafe std.kq* StrAllocatorCtor(std.kq* s)
    {
      return s;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool WideAllocEqual(std.dz* _Left, std.dz* _Right)
    {
      return true;
    }

    internal static unsafe void WideAllocPropagate(std.dz* A_0, std.dz* A_1, std.aq A_2)
    {
    }

    internal static unsafe void FbcDestroyRange(tFBCTable* A_0, tFBCTable* A_1, std.ke* A_2, std.ap A_3)
    {
    }

    internal static unsafe void RegDestroyRange(ushort* A_0, ushort* A_1, std.kh* A_2, std.ap A_3)
    {
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool WideAllocatorEqual(std.en* A_0, std.en* A_1)
    {
      return true;
    }

    /// <summary>
    /// Forwards construction to air, reinterpreting the allocator pointer as the other allocator
    /// type that air takes.
    /// </summary>
    internal static unsafe void StrAllocConstruct(std.kk* s, std.ai* _Ptr, std.ai* t)
    {
      Module1.air((std.kq*) s, _Ptr, t);
    }

    internal static unsafe std.ai* StringUnwrap(std.ai* _Src)
    {
      return _Src;
    }

    internal static unsafe std.ai** StringStorePointer(std.ai** _Dest, std.ai* _Src)
    {
      *_Dest = _Src;
      return _Dest;
    }

    internal static unsafe std.ai* StringMove(std.ai* _Arg)
    {
      return _Arg;
    }

    internal static unsafe void StrAllocatorTraitsConstruct(std.kq* _Al, std.ai* _Ptr, std.ai* s)
    {
      Module1.air(_Al, _Ptr, s);
    }

    internal static unsafe std._Any_tag* AnyTagCtor(std._Any_tag* s, std.ap* A_0)
    {
      return s;
    }

    internal static unsafe std.ai* StringMoveArg(std.ai* _Arg)
    {
      return _Arg;
    }

    /// <summary>
    /// Raised when cleanup after a load failure fails too; it carries both the first failure and
    /// the one raised during cleanup.
    /// </summary>
    internal static void ThrowNestedModuleLoadException(Exception innerException, Exception nestedException)
    {
      throw new b.ModuleLoadExceptionHandlerException("A nested exception occurred after the primary exception that caused the C++ module to fail to load.\n", innerException, nestedException);
    }

    /// <summary>
    /// Always throws, so callers never continue past this call.
    /// </summary>
    internal static void ThrowModuleLoadException(string errorMessage)
    {
      throw new b.ModuleLoadException(errorMessage);
    }

    internal static void ThrowModuleLoadException(string errorMessage, Exception innerException)
    {
      throw new b.ModuleLoadException(errorMessage, innerException);
    }

    /// <summary>
    /// Handlers added here are called by b.ModuleUninitializer; InitializeUninitializer uses this
    /// to attach DomainUnload.
    /// </summary>
    internal static void RegisterModuleUninitializer(EventHandler handler)
    {
      b.ModuleUninitializer._ModuleUninitializer.AddHandler(handler);
    }

    /// <summary>
    /// Reads the 16-byte native layout in order: a 4-byte field, two 2-byte fields, then eight
    /// single bytes. Those map one-to-one onto the Guid constructor arguments, so no byte-order
    /// conversion is applied.
    /// </summary>
    [SecuritySafeCritical]
    internal static unsafe Guid ToGuid(_GUID* guid)
    {
      return new Guid((uint) *(int*) guid, *(ushort*) ((nint) guid + 4), *(ushort*) ((nint) guid + 6), *(byte*) ((nint) guid + 8), *(byte*) ((nint) guid + 9), *(byte*) ((nint) guid + 10), *(byte*) ((nint) guid + 11), *(byte*) ((nint) guid + 12), *(byte*) ((nint) guid + 13), *(byte*) ((nint) guid + 14), *(byte*) ((nint) guid + 15));
    }

    /// <summary>
    /// Returns false while the stored reason value is 0 or 1 and true for any higher value.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool __scrt_is_safe_for_managed_code()
    {
      return Module1.__scrt_native_dllmain_reason > 1U;
    }

    /// <summary>
    /// Ignores cookie and returns 0; GC.KeepAlive only keeps the call from being treated as empty.
    /// </summary>
    [SecuritySafeCritical]
    internal static unsafe int DoNothing(void* cookie)
    {
      GC.KeepAlive((object) int.MaxValue);
      return 0;
    }

    /// <summary>
    /// True when ajh reports true and ta is false, or when aji reports true, th is false and the
    /// native start-up state is still uninitialized.
    /// </summary>
    [SecuritySafeCritical]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool NeedsInitialization()
    {
      return Module1.ajh() && !Module1.ta || Module1.aji() && !Module1.th && Module1.__scrt_current_native_startup_state == __scrt_native_startup_state.uninitialized;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool GetInitializedFlag()
    {
      return Module1.sy;
    }

    /// <summary>
    /// These Reset methods each put one load-state static back to its starting value: 0, false or
    /// NotStarted.
    /// </summary>
    internal static void ResetDomainEntered()
    {
      Module1.DomainEntered = 0;
    }

    internal static void ResetUninitializeStarted()
    {
      Module1.UninitializeStarted = 0;
    }

    internal static void ResetIsDefaultDomain()
    {
      Module1.IsDefaultDomain = false;
    }

    internal static void ResetAppDomainInitialized()
    {
      Module1.AppDomainInitialized = b.Progress.NotStarted;
    }

    internal static void ResetProcessInitialized()
    {
      Module1.ProcessInitialized = b.Progress.NotStarted;
    }

    internal static void ResetVtablesInitialized()
    {
      Module1.VtablesInitialized = b.Progress.NotStarted;
    }

    internal static void ResetNativeInitialized()
    {
      Module1.NativeInitialized = b.Progress.NotStarted;
    }

    /// <summary>
    /// The message is set before calling ajl, so if that call throws, Initialize reports this stage
    /// through GetHandleString.
    /// </summary>
    [SecuritySafeCritical]
    internal static unsafe void InitializeDefaultAppDomain(
      b.LanguageSupport* s)
    {
      Module1.SetHandleString((nk*) s, "The C++ module failed to load while attempting to initialize the default appdomain.\n");
      Module1.ajl();
    }

    /// <summary>
    /// Records its stage message first, then attaches DomainUnload so unload events reach this
    /// module.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    internal static unsafe void InitializeUninitializer(b.LanguageSupport* s)
    {
      Module1.SetHandleString((nk*) s, "The C++ module failed to load during registration for the unload events.\n");
      Module1.RegisterModuleUninitializer(new EventHandler(Module1.DomainUnload));
    }

    [SecurityCritical]
    internal static void UninitializeAppDomain()
    {
      Module1._app_exit_callback();
    }

    /// <summary>
    /// Runs _exit_callback and clears ta. Only when te is set does it call _cexit, mark the native
    /// state as uninitialized and clear te. th is cleared in every case, and the method returns 0
    /// regardless of cookie.
    /// </summary>
    [SecurityCritical]
    internal static unsafe int UninitializeDefaultDomain(void* cookie)
    {
      Module1._exit_callback();
      Module1.ta = false;
      if (Module1.te)
      {
        Module1._cexit();
        Module1.__scrt_current_native_startup_state = __scrt_native_startup_state.uninitialized;
        Module1.te = false;
      }
      Module1.th = false;
      return 0;
    }

    /// <summary>
    /// Runs the app-domain uninitialization at most once per entered domain. It also decrements tb,
    /// and only the caller that brings tb to 0 goes on to call akc.
    /// </summary>
    [PrePrepareMethod]
    [ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
    [SecurityCritical]
    internal static void DomainUnload(object _param1, EventArgs _param2)
    {
      if (Module1.DomainEntered == 0)
        return;
      // Interlocked.Exchange returns the previous value, so a second concurrent call sees 1 and
      // leaves.
      if (Interlocked.Exchange(ref Module1.UninitializeStarted, 1) != 0)
        return;
      // The decrement happens before UninitializeAppDomain, but akc runs only afterwards, and only
      // when this call brought tb to 0.
      bool flag = Interlocked.Decrement(ref Module1.tb) == 0;
      Module1.UninitializeAppDomain();
      if (!flag)
        return;
      Module1.akc();
    }

    /// <summary>
    /// Undoes the tb increment made by Initialize after a failed load. Any exception raised during
    /// cleanup is wrapped together with innerException, so neither failure is lost.
    /// </summary>
    [DebuggerStepThrough]
    [ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
    [SecurityCritical]
    internal static unsafe void Cleanup(b.LanguageSupport* s, Exception innerException)
    {
      try
      {
        bool flag = Interlocked.Decrement(ref Module1.tb) == 0;
        Module1.UninitializeAppDomain();
        if (flag)
          Module1.akc();
      }
      catch (Exception nestedException)
      {
        // ThrowNestedModuleLoadException always throws, so control never returns to Initialize's
        // catch block from here.
        Module1.ThrowNestedModuleLoadException(innerException, nestedException);
      }
      catch
      {
        // Non-Exception throws are caught here and reported with a null nested exception.
        Module1.ThrowNestedModuleLoadException(innerException, (Exception) null);
      }
    }

    /// <summary>
    /// Allocates the GCHandle that SetHandleString and GetHandleString use, so this must run before
    /// Initialize.
    /// </summary>
    [SecurityCritical]
    internal static unsafe b.LanguageSupport* LanguageSupportCtor(
      b.LanguageSupport* s)
    {
      Module1.AllocHandle((nk*) s);
      return s;
    }

    /// <summary>
    /// Frees that handle and zeroes its word; calling the stage-message methods after this is not
    /// valid.
    /// </summary>
    [SecurityCritical]
    internal static unsafe void LanguageSupportDtor(b.LanguageSupport* s)
    {
      Module1.FreeHandle((nk*) s);
    }

    /// <summary>
    /// Loads the module, always turning a failure into a b.ModuleLoadException that carries the
    /// message of the last stage reached. tb is undone through Cleanup only if it was incremented.
    /// </summary>
    [SecurityCritical]
    [ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
    [DebuggerStepThrough]
    internal static unsafe void Initialize(b.LanguageSupport* s)
    {
      bool flag = false;
      RuntimeHelpers.PrepareConstrainedRegions();
      try
      {
        Module1.SetHandleString((nk*) s, "The C++ module failed to load.\n");
        // The increment and the flag are set inside a finally block of a constrained region, so a
        // thread abort cannot land between them and leave tb raised with the flag still false.
        RuntimeHelpers.PrepareConstrainedRegions();
        try
        {
        }
        finally
        {
          Interlocked.Increment(ref Module1.tb);
          flag = true;
        }
        // Any failure inside ajz is caught below; by then the stage message may have been replaced
        // by a later stage.
        Module1.ajz(s);
      }
      catch (Exception ex)
      {
        Exception exception = ex;
        // Cleanup runs only when the increment above took place, so tb is never decremented
        // without a matching increment.
        if (flag)
          Module1.Cleanup(s, exception);
        // GetHandleString reads whichever stage message was set last, so the thrown exception
        // names the stage that failed.
        Module1.ThrowModuleLoadException(Module1.GetHandleString((nk*) s), exception);
      }
      catch
      {
        if (flag)
          Module1.Cleanup(s, (Exception) null);
        Module1.ThrowModuleLoadException(Module1.GetHandleString((nk*) s), (Exception) null);
      }
    }

    /// <summary>
    /// The word at s holds a GCHandle IntPtr; the handle's target is cast to string, so only
    /// SetHandleString should ever change it.
    /// </summary>
    [SecuritySafeCritical]
    internal static unsafe string GetHandleString(nk* s)
    {
      return (string) GCHandle.FromIntPtr(new IntPtr(*(int*) s)).Target;
    }

    /// <summary>
    /// Replaces the target of the existing handle rather than allocating a new one, so s must
    /// already hold a handle from AllocHandle.
    /// </summary>
    [DebuggerStepThrough]
    [SecurityCritical]
    internal static unsafe nk* SetHandleString(
      nk* s,
      string ns)
    {
      GCHandle gcHandle = GCHandle.FromIntPtr(new IntPtr(*(int*) s));
      gcHandle.Target = (object) ns;
      return s;
    }

    /// <summary>
    /// Frees the handle and then zeroes the word, so the freed IntPtr is no longer stored in s.
    /// </summary>
    [DebuggerStepThrough]
    [SecurityCritical]
    internal static unsafe void FreeHandle(nk* s)
    {
      GCHandle.FromIntPtr(new IntPtr(*(int*) s)).Free();
      *(int*) s = 0;
    }

    /// <summary>
    /// Allocates a normal handle with a null target and stores it as a 32-bit value, which fits
    /// only while pointers are 32 bits.
    /// </summary>
    [DebuggerStepThrough]
    [SecuritySafeCritical]
    internal static unsafe nk* AllocHandle(nk* s)
    {
      IntPtr handle = GCHandle.ToIntPtr(GCHandle.Alloc((object) null));
      *(int*) s = (int) handle.ToPointer();
      return s;
    }

    /// <summary>
    /// Converts count to uint and forwards to the other overload, so a negative count becomes a
    /// very large unsigned value.
    /// </summary>
    [ReliabilityContract(Consistency.WillNotCorruptState, Cer.Success)]
    [SecurityCritical]
    internal static unsafe void __ehvec_dtor(void* ptr, uint size, int count, [In] delegate*<void*, void> destructor)
    {
      Module1.__ehvec_dtor(ptr, size, (uint) count, destructor);
    }

    /// <summary>
    /// Returns the boxed GCHandle built from LockHandle, or null when no handle has been stored.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    internal static unsafe ValueType GetLock()
    {
      if (Module1.LockHandle == null)
        return (ValueType) null;
      return (ValueType) GCHandle.FromIntPtr(new IntPtr(Module1.LockHandle));
    }

    /// <summary>
    /// Clears LockHandle before handing value to akp, so GetLock reports no lock until akp stores a
    /// new handle.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    internal static unsafe void SetLock(object value)
    {
      Module1.LockHandle = (void*) 0;
      Module1.akp(value);
    }

    [SecurityCritical]
    [DebuggerStepThrough]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsLockInitialized()
    {
      return Module1.akq() != null;
    }

    /// <summary>
    /// Creates the lock object on first use and resets the count to 0; every call then adds one
    /// reference.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    internal static void AddLockRef()
    {
      if (!Module1.IsLockInitialized())
      {
        Module1.SetLock(new object());
        Module1.LockRefCount = 0;
      }
      Module1.LockRefCount = Module1.LockRefCount + 1;
    }

    /// <summary>
    /// The checked decrement throws OverflowException only at int.MinValue. When the count reaches
    /// exactly 0, akr is called; going below 0 does not call it.
    /// </summary>
    [DebuggerStepThrough]
    [SecurityCritical]
    internal static void RemoveLockRef()
    {
      checked { --Module1.LockRefCount; }
      if (Module1.LockRefCount != 0)
        return;
      Module1.akr();
    }

    /// <summary>
    /// EnterLock and ExitLock both go through akq, so the lock must exist; TryEnterLock and
    /// TryExitLock check that first.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    internal static void EnterLock()
    {
      Monitor.Enter(Module1.akq());
    }

    [DebuggerStepThrough]
    [SecurityCritical]
    internal static void ExitLock()
    {
      Monitor.Exit(Module1.akq());
    }

    /// <summary>
    /// Returns false without blocking when no lock object exists; otherwise it waits for the
    /// monitor and returns true.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool TryEnterLock()
    {
      bool flag = false;
      if (Module1.IsLockInitialized())
      {
        Module1.EnterLock();
        flag = true;
      }
      return flag;
    }

    [SecurityCritical]
    [DebuggerStepThrough]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool TryExitLock()
    {
      bool flag = false;
      if (Module1.IsLockInitialized())
      {
        Module1.ExitLock();
        flag = true;
      }
      return flag;
    }

    /// <summary>
    /// Adds a reference, creating the lock if needed, and reports whether a lock object now exists.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool InitializeLock()
    {
      Module1.AddLockRef();
      return Module1.IsLockInitialized();
    }

    [SecurityCritical]
    [DebuggerStepThrough]
    internal static void ReleaseLock()
    {
      Module1.RemoveLockRef();
    }

    /// <summary>
    /// Appends func to an exit list given by an encoded begin pointer, an encoded end pointer and a
    /// capacity in entries. It returns 0 on success and -1 for a null func, a missing lock or an
    /// allocation failure. The list grows when full.
    /// </summary>
    [SecurityCritical]
    internal static unsafe int _atexit_helper(
      [In] delegate*<void> func,
      uint* __pexit_list_size,
      [In] delegate*<void>** __ponexitend_e,
      [In] delegate*<void>** __ponexitbegin_e)
    {
      bool _LockTaken = true;
      delegate*<void> registered = null;
      if (func == null)
        return -1;
      // Nothing is registered unless the lock already exists, so InitializeLock or AddLockRef must
      // have run first.
      if (Module1.TryEnterLock() == _LockTaken)
      {
        try
        {
          try
          {
            delegate*<void>* voidPtr2 = (delegate*<void>*) Module1.DecodePointer((void*) *(int*) __ponexitbegin_e);
            delegate*<void>* voidPtr1 = (delegate*<void>*) Module1.DecodePointer((void*) *(int*) __ponexitend_e);
            // Bytes used so far; shifted right by 2 this becomes the entry count, because each
            // entry takes 4 bytes.
            int num1 = (int) ((nint) voidPtr1 - (nint) voidPtr2);
            // Grows only when the list is full: with capacity 32, 31 used entries do not trigger
            // growth, but 32 used entries do.
            if (*__pexit_list_size - 1U < (uint) num1 >> 2)
            {
              try
              {
                uint num2 = *__pexit_list_size * 4U;
                // The extra bytes are the current byte size capped at 2048. Capacity 32 gives 128
                // + 128 = 256 bytes, and capacity 1024 gives 4096 + 2048 = 6144 bytes.
                uint num3 = num2 < 2048U ? num2 : 2048U;
                IntPtr newBlock = Marshal.ReAllocHGlobal(new IntPtr((void*) voidPtr2), new IntPtr((int) (num2 + num3)));
                // The end pointer is rebuilt from the new base plus the saved byte offset, because
                // the block may have moved.
                voidPtr1 = (delegate*<void>*) ((nint) newBlock.ToPointer() + num1);
                voidPtr2 = (delegate*<void>*) newBlock.ToPointer();
                uint num4 = *__pexit_list_size;
                // The entry count grows by the old count capped at 512, which matches the byte
                // growth: 32 becomes 64 entries, and 1024 becomes 1536.
                uint num5 = 512U < num4 ? 512U : num4;
                *__pexit_list_size = num4 + num5;
              }
              catch (OutOfMemoryException)
              {
                // Fallback after the larger request fails: it asks for only 16 more bytes, that is
                // 4 more entries.
                IntPtr newBlock = Marshal.ReAllocHGlobal(new IntPtr((void*) voidPtr2), new IntPtr((int) (*__pexit_list_size * 4U + 16U)));
                // Rebases end by the distance the block moved. For example, an old begin of
                // 0x1000, an old end of 0x1080 and a new block at 0x2000 give a new end of 0x2080.
                voidPtr1 = (delegate*<void>*) ((nint) newBlock.ToPointer() - (nint) voidPtr2 + (nint) voidPtr1);
                voidPtr2 = (delegate*<void>*) newBlock.ToPointer();
                *__pexit_list_size = *__pexit_list_size + 4U;
              }
            }
            *(int*) voidPtr1 = (int) (void*) func;
            // The list keeps end pointing one past the last stored entry, so the end moves 4 bytes
            // after each store.
            voidPtr1 = (delegate*<void>*) ((nint) voidPtr1 + 4);
            // registered is set only after the entry is stored, so an allocation failure caught
            // below leaves it null and the method returns -1.
            registered = func;
            *(int*) __ponexitbegin_e = (int) Module1.EncodePointer((void*) voidPtr2);
            *(int*) __ponexitend_e = (int) Module1.EncodePointer((void*) voidPtr1);
          }
          catch (OutOfMemoryException)
          {
          }
        }
        finally
        {
          // Always releases the lock taken above, even if an exception other than
          // OutOfMemoryException escapes.
          Module1.TryExitLock();
        }
        if (registered != null)
          return 0;
      }
      return -1;
    }

    /// <summary>
    /// Starts an empty list of 32 entries, using 128 bytes at 4 bytes each. ts and tw get the same
    /// encoded pointer, and tt gets the capacity. It returns 0 if the lock could not be set up.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    internal static unsafe int _initatexit_m()
    {
      bool _LockTaken = true;
      int num = 0;
      if (Module1.InitializeLock() == _LockTaken)
      {
        IntPtr pchPath = Marshal.AllocHGlobal(128);
        Module1.ts = (delegate*<void>*) Module1.EncodePointer(pchPath.ToPointer());
        Module1.tw = Module1.ts;
        Module1.tt = 32U;
        num = 1;
      }
      return num;
    }

    /// <summary>
    /// Same set-up as _initatexit_m, but stores into the app-domain fields; it returns 1 whether or
    /// not the lock was set up.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    internal static unsafe int _initatexit_app_domain()
    {
      if (Module1.InitializeLock() == true)
      {
        IntPtr pchPath = Marshal.AllocHGlobal(128);
        Module1.__onexitbegin_app_domain = (delegate*<void>*) Module1.EncodePointer(pchPath.ToPointer());
        Module1.__onexitend_app_domain = Module1.__onexitbegin_app_domain;
        Module1.__exit_list_size_app_domain = 32U;
        return 1;
      }
      return 1;
    }

    /// <summary>
    /// Gets the handle of the module that contains b.ThisModule, which is where
    /// ResolveFunctionPointer looks up its tokens.
    /// </summary>
    [DebuggerStepThrough]
    internal static ModuleHandle ThisModuleHandle()
    {
      return typeof (b.ThisModule).Module.ModuleHandle;
    }

    /// <summary>
    /// Treats the pointer's value as a metadata token in this module, resolves it to a method
    /// handle and returns that method's native entry address; a token that does not name a method
    /// in this module makes the resolve call fail.
    /// </summary>
    [SecurityCritical]
    [DebuggerStepThrough]
    internal static unsafe delegate*<void*> ResolveFunctionPointer(delegate*<void*> methodToken)
    {
      ModuleHandle moduleHandle = Module1.ThisModuleHandle();
      RuntimeMethodHandle runtimeMethodHandle = moduleHandle.ResolveMethodHandle((int) (void*) methodToken);
      IntPtr functionPointer = runtimeMethodHandle.GetFunctionPointer();
      return (delegate*<void*>) (void*) functionPointer;
    }
}
