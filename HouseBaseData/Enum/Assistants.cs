using System;

namespace HouseBaseData.Enum
{
	/// <summary>
	/// Enum Assistant
	/// </summary>
	public enum Assistants
	{
		/// <summary>
		/// The status
		/// </summary>
		Status = 1,
		/// <summary>
		/// The group
		/// </summary>
		Group,
		/// <summary>
		/// The timeswitch
		/// </summary>
		Timeswitch,
		/// <summary>
		/// The sunswitch
		/// </summary>
		Sunswitch,
		/// <summary>
		/// The alarmclock
		/// </summary>
		Alarmclock,
		/// <summary>
		/// The calendar
		/// </summary>
		Calendar,
		/// <summary>
		/// The scene
		/// </summary>
		Scene,
		/// <summary>
		/// The attend sim
		/// </summary>
		AttendSim,
		/// <summary>
		/// The recording
		/// </summary>
		Recording = 10,
		/// <summary>
		/// The persons
		/// </summary>
		Persons,
		/// <summary>
		/// The alarmzone
		/// </summary>
		Alarmzone,
		/// <summary>
		/// The address
		/// </summary>
		Address,
		/// <summary>
		/// The statistics
		/// </summary>
		Statistics,
		/// <summary>
		/// The message
		/// </summary>
		Message,
		/// <summary>
		/// The security
		/// </summary>
		Security,
		/// <summary>
		/// The support
		/// </summary>
		Support,
		/// <summary>
		/// The cookies
		/// </summary>
		Cookies,
		/// <summary>
		/// The browser version
		/// </summary>
		BrowserVersion,
        /// <summary>
        /// The unknown
        /// </summary>
        Unknown,

		/// <summary>
		/// The sharing
		/// </summary>
		Sharing
	}
}
