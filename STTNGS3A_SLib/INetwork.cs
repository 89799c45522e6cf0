/*
 * Native interface for starting and cancelling network selection and network search, and for
 * reading registration status. Calls go through the IUnknown vtable, so the declared member order
 * fixes the native slots. GetRegistrationStatus fills six by-reference values in one call.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using STTNGS3A_SLib;

namespace STTNGS3A_SLib
{
	[ComImport]
	[Guid("462F3063-F55D-11D1-A2B2-0060977D8743")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	[TypeLibType(TypeLibTypeFlags.FOleAutomation)]
	public interface INetwork
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		void NetworkSelectionStart(int opercode, [ComAliasName("STTNGS3A_SLib.NETWORK_SELECTION_MODE")] ref NETWORK_SELECTION_MODE selmode);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void NetworkSelectionCancel();

		[MethodImpl(MethodImplOptions.InternalCall)]
		void NetworkSearchStart();

		[MethodImpl(MethodImplOptions.InternalCall)]
		void NetworkSearchCancel();

		/// <summary>
		/// All six arguments are sent in and overwritten on return; operName comes back as a BSTR
		/// converted to a managed string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetRegistrationStatus([ComAliasName("STTNGS3A_SLib.NETWORK_REG_STATUS")] ref NETWORK_REG_STATUS state, [ComAliasName("STTNGS3A_SLib.NETWORK_SELECTION_MODE")] ref NETWORK_SELECTION_MODE sel, ref short cellID, ref short lac, ref int opercode, [MarshalAs(UnmanagedType.BStr)] ref string operName);

		[MethodImpl(MethodImplOptions.InternalCall)]
		EltenorAdapterError GetLastError();

		[MethodImpl(MethodImplOptions.InternalCall)]
		void Terminate();

		[MethodImpl(MethodImplOptions.InternalCall)]
		void StartListeningAOCEvents();

		[MethodImpl(MethodImplOptions.InternalCall)]
		void StartListeningNetworkEvents();
	}
}
