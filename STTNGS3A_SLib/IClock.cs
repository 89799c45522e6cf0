/*
 * Alarm and lifecycle calls on a native clock object, reached through its IUnknown vtable, so the
 * declared method order must match the native layout.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using STTNGS3A_SLib;

namespace STTNGS3A_SLib
{
	[ComImport]
	[Guid("FA325320-AC57-11D2-B1FE-0060977D86E2")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	[TypeLibType(TypeLibTypeFlags.FOleAutomation)]
	public interface IClock
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		void SetAlarm([In] bool activate, [In] DateTime newVal);

		/// <summary>
		/// Both values are out-only, so nothing is sent in; the DateTime crosses as an OLE
		/// Automation date.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetAlarm(out bool activate, out DateTime pVal);

		[MethodImpl(MethodImplOptions.InternalCall)]
		EltenorAdapterError GetLastError();

		[MethodImpl(MethodImplOptions.InternalCall)]
		void Terminate();
	}
}
