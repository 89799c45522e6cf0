/*
 * Native interface for reading and writing AOC counters and a currency table, testing the
 * interval, and starting event delivery. Calls go straight through the IUnknown vtable, so member
 * order must stay as declared. Its last four members match the last four of INetwork in name and
 * order.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using STTNGS3A_SLib;

namespace STTNGS3A_SLib
{
	[ComImport]
	[Guid("A4EA4800-F561-11D1-A2B2-0060977D8743")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	[TypeLibType(TypeLibTypeFlags.FOleAutomation)]
	public interface INetAOC
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		void TestInterval();

		/// <summary>
		/// Each counter is marked in and out, so callers must set all three before the call and
		/// read the values written back.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetAOCParameters([In] [Out] ref int plCCM, [In] [Out] ref int plACM, [In] [Out] ref int plACMMax);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void SetAOCParameters([In] int lACM, [In] int lACMMax, [In] [MarshalAs(UnmanagedType.BStr)] string wszPIN2);

		/// <summary>
		/// Both strings cross as BSTRs in each direction, and the length is likewise sent in and
		/// overwritten.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetAOCTable([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string wszCurCode, [In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string wszUnitPrize, [In] [Out] ref int pbPrizeLen);

		[MethodImpl(MethodImplOptions.InternalCall)]
		void SetAOCTable([In] [MarshalAs(UnmanagedType.BStr)] string wszCurCode, [In] [MarshalAs(UnmanagedType.BStr)] string wszUnitPrize, [In] int bPrizeLen, [In] [MarshalAs(UnmanagedType.BStr)] string wszPassWord);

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
