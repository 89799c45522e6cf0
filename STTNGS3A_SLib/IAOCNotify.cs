/*
 * Declares a one-method COM callback interface and a sealed sink class that implements it by
 * passing each IntervalSet call to an assignable delegate. The delegate field starts null, so
 * callbacks that arrive before it is set are dropped. The delegate type is marked invisible to
 * COM, so only managed code sees it.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using STTNGS3A_SLib;

namespace STTNGS3A_SLib
{
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class IAOCNotify_SinkHelper : IAOCNotify
	{
		public IAOCNotify_IntervalSetEventHandler m_IntervalSetDelegate;

		public int m_dwCookie;

		public void IntervalSet(short a)
		{
			if (m_IntervalSetDelegate != null)
			{
				m_IntervalSetDelegate(a);
			}
		}

		internal IAOCNotify_SinkHelper()
		{
			m_dwCookie = 0;
			m_IntervalSetDelegate = null;
		}
	}

	/// <summary>
	/// The interface is called through its IUnknown vtable, so adding or reordering members shifts
	/// the slots the native side uses.
	/// </summary>
	[ComImport]
	[Guid("03CF6C60-AC67-11D2-B1FE-0060977D86E2")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	[TypeLibType(TypeLibTypeFlags.FOleAutomation)]
	public interface IAOCNotify
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		void IntervalSet([In] short sSegments);
	}

	[ComVisible(false)]
	public delegate void IAOCNotify_IntervalSetEventHandler([In] short sSegments);
}
