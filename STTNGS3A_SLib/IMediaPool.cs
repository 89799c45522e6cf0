/*
 * Native factory and store for Tone objects: CreateTone returns a COM interface pointer wrapped as
 * a managed Tone, and SaveTone passes one back as an interface pointer.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using STTNGS3A_SLib;

namespace STTNGS3A_SLib
{
	[ComImport]
	[Guid("DC7CEF5F-CBAF-4F4F-88B0-814BBAED0AF5")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	[TypeLibType(TypeLibTypeFlags.FOleAutomation)]
	public interface IMediaPool
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Tone CreateTone();

		[MethodImpl(MethodImplOptions.InternalCall)]
		void SaveTone([In] [MarshalAs(UnmanagedType.Interface)] Tone pITone);
	}
}
