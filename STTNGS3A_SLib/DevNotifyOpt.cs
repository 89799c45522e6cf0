/*
 * Device notification states, with UNKNOWN at -1 below the zero-based values.
 */
namespace STTNGS3A_SLib
{
	public enum DevNotifyOpt
	{
		UNKNOWN = -1,
		ATTACHED = 0,
		REMOVED = 1,
		DISCONNECTED = 2
	}
}
