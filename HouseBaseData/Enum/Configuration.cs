/*
 * Configuration areas numbered from System = 1 upward. Members without explicit values follow in
 * order, so inserting one renumbers those after it.
 */
using System;

namespace HouseBaseData.Enum
{
	public enum Configuration
	{
		System = 1,
		Script,
		Interfaces,
		Devices,
		Documentation,
		Memo,
		Room,
		Process,
		Processor,
		ControlLoop,
		Messaging,
		Terminal,
		Functions,
		DeviceControl,
		MediaMixers,
		BusAddresses,
		Lists,
		ImportExport,
		Telephone,
		ProcessControl,
		UserRights,
		Cloud,
		Browser,
        Unknown,
	}
}
