/*
 * Plain holder pairing a status entry name with its HBStatus and an active-state string.
 */
namespace HouseBaseData.Controls.Status
{
	public class MemoryStatus
	{
		public string EntryName { get; set; }
		public HBStatus Status { get; set; }
		public string ActStatus { get; set; }
	}
}
