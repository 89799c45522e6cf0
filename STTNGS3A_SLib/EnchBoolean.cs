/*
 * Three-state switch whose default value, zero, is VAL_PRESET rather than on or off.
 */
namespace STTNGS3A_SLib
{
	public enum EnchBoolean
	{
		VAL_PRESET = 0,
		VAL_ON = 1,
		VAL_OFF = 2
	}
}
