/*
 * Kinds of access, numbered from Read = 1 to Add = 5.
 */
namespace HouseBaseData.Enum
{
	public enum EAccessType
	{
		Read		= 1,
		Write,
		Status,
		Delete,
		Add,
	}
}
